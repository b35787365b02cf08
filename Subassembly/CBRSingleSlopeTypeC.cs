/*
 * Wraps a separately built library whose class is reached only through reflection. On first use of
 * the class, the static constructor makes sure the library exists beside the loading assembly and
 * loads it. It compiles the library from a text template found beside the host executable when the
 * library is missing or older than the template. Loading keeps one shared instance of the target
 * type and four method handles in static fields. The four public instance methods each invoke one
 * handle on that shared instance, so every instance of this class drives the same object.
 */
namespace Subassembly
{
    class CBRSingleSlopeTypeC
    {
            /// <summary>
            /// Shared by every instance; the static constructor fills these, and fails with the cause
            /// if loading or reflection fails.
            /// </summary>
            private static object _subassemblyProxy;
            private static System.Reflection.MethodInfo _DrawMethod;
            private static System.Reflection.MethodInfo _GetLogicalNamesMethod;
            private static System.Reflection.MethodInfo _GetInputParametersMethod;
            private static System.Reflection.MethodInfo _GetOutputParametersMethod;
            /// <summary>
            /// Runs once per application domain before any member is used; an exception escaping
            /// here surfaces as TypeInitializationException and leaves the class unusable
            /// afterwards.
            /// </summary>
            static CBRSingleSlopeTypeC()
            {
                #region Get runtime proxy assembly

                _subassemblyProxy = null;
                _DrawMethod = null;
                _GetLogicalNamesMethod = null;
                _GetInputParametersMethod = null;
                _GetOutputParametersMethod = null;

                string loaderPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
                // The library lives in the folder of the assembly holding this code, while the
                // template is looked up in the executable's folder; these can differ.
                string proxyDllFile = System.IO.Path.Combine(loaderPath, "f0387413faf24ca5b5f1198dec6d033b_Proxy.dll");
                string executableDir = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
                string codeTemplateFile = System.IO.Path.Combine(executableDir, "ProxyDllTemplate.tpl");
                bool needCompile = false;
                // When the library is missing, the template is read without checking that it
                // exists, so a missing template as well makes ReadAllText throw
                // FileNotFoundException.
                if (!System.IO.File.Exists(proxyDllFile))
                    needCompile = true;
                else
                {
                    if (System.IO.File.Exists(codeTemplateFile))
                    {
                        System.DateTime dllFileTime = System.IO.File.GetLastWriteTime(proxyDllFile);
                        System.DateTime codeFileTime = System.IO.File.GetLastWriteTime(codeTemplateFile);
                        // A template written after the library was built, say library at 09:00 and
                        // template at 10:00, forces a rebuild; equal times keep the existing
                        // library.
                        if (dllFileTime < codeFileTime)
                            needCompile = true;
                    }
                    else
                    {
                        //code template can not be found, just skip to init the proxy dll
                        InitializeMethods(proxyDllFile);
                        return;
                    }
                }

                if (needCompile)
                {
                    //create source codes
                    string codeTemplate = System.IO.File.ReadAllText(codeTemplateFile);
                    // Fills the template's placeholders with this class's name, the library's file
                    // stem and a version string, so the generated code is specific to this class.
                    string sourceCodes = codeTemplate.Replace("%SubassemblyClassName_Proxy%", "CBRSingleSlopeTypeC");
                    sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "f0387413faf24ca5b5f1198dec6d033b");
                    sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                    string winFormsDLL = "System.Windows.Forms.dll";
                    string cSharpDLL = "Microsoft.CSharp.dll";
                    string systemDLL = "System.dll";
                    string[] assembliesReferenced = new string[] { winFormsDLL, cSharpDLL, systemDLL };

                    //delete proxy dll file if exist
                    if (System.IO.File.Exists(proxyDllFile))
                        System.IO.File.Delete(proxyDllFile);

                    CompileCodes(sourceCodes, assembliesReferenced, proxyDllFile);
                }
                InitializeMethods(proxyDllFile);
                #endregion
            }

            /// <summary>
            /// Any failure here is passed on with the library's path.
            /// </summary>
            private static void InitializeMethods(string dllFile)
            {
                //start to init dynamic proxy
                try
                {
                    System.Reflection.Assembly assem = System.Reflection.Assembly.LoadFrom(dllFile);
                    const string proxyName = "Autodesk.SubassemblyComposer.CivilRuntime.CBRSingleSlopeTypeC";
                    // Passing true makes a missing type throw rather than return null, which the
                    // catch below then passes on.
                    System.Type t = assem.GetType(proxyName, true);
                    // GetMethod returns null when no public method has that name and throws
                    // AmbiguousMatchException when several overloads do; a null handle fails only
                    // later, in the wrapper that invokes it.
                    _DrawMethod = t.GetMethod("Draw");
                    _GetLogicalNamesMethod = t.GetMethod("GetLogicalNames");
                    _GetInputParametersMethod = t.GetMethod("GetInputParameters");
                    _GetOutputParametersMethod = t.GetMethod("GetOutputParameters");
                    // Needs a public parameterless constructor; this single object is shared by
                    // all instances of the class.
                    _subassemblyProxy = System.Activator.CreateInstance(t);
                }
                catch (System.Exception e)
                {
                    throw new System.ApplicationException("Failed to load the proxy from " + dllFile, e);
                }
            }

            private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
            {
                // The third argument requests debug information, and GenerateExecutable set to
                // false makes the output a library rather than an executable.
                System.CodeDom.Compiler.CompilerParameters parameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
                parameters.GenerateExecutable = false;
                using (Microsoft.CSharp.CSharpCodeProvider csharpCP = new Microsoft.CSharp.CSharpCodeProvider())
                {
                    System.CodeDom.Compiler.CompilerResults result = csharpCP.CompileAssemblyFromSource(parameters, sourceCodes);
                    if (result.Errors.HasErrors)
                    {
                        // The message is followed by the text of each compiler error, one per
                        // line.
                        throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(result.Errors)));
                    }
                }
            }

            public void Draw()
            {
                // A null argument list means the target must take no parameters; its return value
                // is discarded, and any exception it throws arrives wrapped in
                // TargetInvocationException.
                _DrawMethod.Invoke(_subassemblyProxy, null);
            }
            /// <summary>
            /// Follows the same pattern as Draw, so callers get nothing back from the target call.
            /// </summary>
            public void GetLogicalNames()
            {
                _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
            }
            public void GetOutputParameters()
            {
                _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
            }
            public void GetInputParameters()
            {
                _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
            }
    }
}
