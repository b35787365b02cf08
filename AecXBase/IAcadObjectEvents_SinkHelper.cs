/*
 * Sink passed to a connection point's Advise. When the COM source raises Modified, it forwards the
 * object to the stored handler, and does nothing while no handler is set.
 */
namespace AecXBase
{
    using System.Runtime.InteropServices;
    using System;
    using System.Runtime.CompilerServices;
    using AXDBLib;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class IAcadObjectEvents_SinkHelper : IAcadObjectEvents
    {
        public IAcadObjectEvents_ModifiedEventHandler m_ModifiedDelegate;
        /// <summary>
        /// Written by Advise; remove needs it to unadvise this sink.
        /// </summary>
        public int m_dwCookie;

        public void Modified(AcadObject a)
        {
            if (this.m_ModifiedDelegate != null)
            {
                this.m_ModifiedDelegate(a);
            }
        }

        internal IAcadObjectEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ModifiedDelegate = null;
        }
    }
}
