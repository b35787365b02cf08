/*
 * Connects .NET handlers for the Modified event to the IAcadObjectEvents connection point of one
 * COM object. The connection point is looked up on the first add and then kept. Each add advises a
 * new sink that holds the handler. Each remove finds the first sink whose delegate equals the
 * handler, unadvises it by its cookie and drops it. A lock on the sink list serialises adds and
 * removes, including the first lookup.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;

namespace AecXBase
{
    /// <summary>
    /// Joins the Modified event of one COM object to its IAcadObjectEvents connection point: each
    /// handler added is advised as a sink of its own, and unadvised when it is removed.
    /// </summary>
    internal sealed class IAcadObjectEvents_EventProvider : IAcadObjectEvents_Event
    {
        private readonly IConnectionPointContainer m_ConnectionPointContainer;
        private readonly List<IAcadObjectEvents_SinkHelper> m_Sinks = new List<IAcadObjectEvents_SinkHelper>();
        /// <summary>
        /// Null until the first add. A remove before any add finds no sink and returns before this
        /// field is used.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        public IAcadObjectEvents_EventProvider(object pointContainer)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)pointContainer;
        }

        public event IAcadObjectEvents_ModifiedEventHandler Modified
        {
            add
            {
                lock (m_Sinks)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Guid events = typeof(AXDBLib.IAcadObjectEvents).GUID;
                        m_ConnectionPointContainer.FindConnectionPoint(ref events, out m_ConnectionPoint);
                    }
                    IAcadObjectEvents_SinkHelper sink = new IAcadObjectEvents_SinkHelper();
                    sink.m_ModifiedDelegate = value;
                    // Advise writes the cookie that remove later hands to Unadvise. If Advise
                    // throws, the sink is never added to the list.
                    m_ConnectionPoint.Advise(sink, out sink.m_dwCookie);
                    m_Sinks.Add(sink);
                }
            }
            remove
            {
                lock (m_Sinks)
                {
                    // Adding the same handler twice creates two sinks, so each remove drops only
                    // one of them.
                    IAcadObjectEvents_SinkHelper sink = m_Sinks.Find(s => s.m_ModifiedDelegate == value);
                    if (sink == null)
                        return;
                    m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                    m_Sinks.Remove(sink);
                }
            }
        }
    }
}
