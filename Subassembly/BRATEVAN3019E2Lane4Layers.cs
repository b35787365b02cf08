/*
 * Builds a proxy assembly at run time from a text template, then loads it and calls it through
 * reflection. The static constructor decides whether the proxy DLL beside this assembly must be
 * built, fills the template's placeholders and compiles it when needed, then loads the type and
 * looks up its four methods. The proxy instance and method handles are static, so every wrapper
 * instance forwards to the same proxy object. None of the forwarding methods can run until the
 * type initializer has succeeded.
 */
using System;
using System.Reflection;
using System.IO;
using System.CodeDom.Compiler;
using System.Windows.Forms;
using Microsoft.CSharp;

namespace Subassembly
{
    class BRATEVAN3019E2Lane4Layers
    {
        private static object _subassemblyProxy = null;
        private static System.Reflection.MethodInfo _DrawMethod = null;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod = null;
        private static System.Reflection.MethodInfo _GetInputParametersMethod = null;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod = null;

        /// <summary>
        /// Runs once, before the class is first used; any exception thrown here surfaces as a
        /// TypeInitializationException and leaves the class unusable afterwards.
        /// </summary>
        static BRATEVAN3019E2Lane4Layers()
        {
            string currentFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string dllFile = Path.Combine(currentFolder, "e427af46e09f4f919dabf32584b07918_Proxy.dll");

            // The template is looked up beside the host executable, while the DLL sits beside this
            // assembly, so the two folders can differ.
            string templateFolder = Path.GetDirectoryName(Application.ExecutablePath);
            string templateFile = Path.Combine(templateFolder, "ProxyDllTemplate.tpl");

            //Determine if the proxy DLL should be built
            bool buildProxyDLL = false;
            if (!File.Exists(dllFile))
                buildProxyDLL = true;
            else
            {
                if (File.Exists(templateFile))
                {
                    DateTime proxyDLLLastBuildTime = File.GetLastWriteTime(dllFile);
                    DateTime templateFileLastWriteTime = File.GetLastWriteTime(templateFile);
                    // A DLL last written before the template's last edit is treated as stale and
                    // recompiled; equal timestamps count as up to date.
                    if (proxyDLLLastBuildTime < templateFileLastWriteTime)
                        buildProxyDLL = true;
                }
                else
                {
                    // An existing proxy DLL is not rebuilt when the template is missing; it is
                    // loaded as it stands.
                }
            }

            if (buildProxyDLL)
            {
                String template = File.ReadAllText(templateFile);
                // The three placeholders are replaced by literal text, so every build of the same
                // template yields the same source.
                string proxyCodes = template.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3019E2Lane4Layers");
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", "e427af46e09f4f919dabf32584b07918");
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                string assemblyWinForms = "System.Windows.Forms.dll";
                string assemblyCSharp = "Microsoft.CSharp.dll";
                string assemblySystem = "System.dll";
                string[] assembliesReferenced = { assemblyWinForms, assemblyCSharp, assemblySystem };

                // The old DLL is removed first so that the compiler writes a fresh file at the
                // same path.
                if (File.Exists(dllFile))
                    File.Delete(dllFile);
                CompileCodes(proxyCodes, assembliesReferenced, dllFile);
            }

            InitializeMethods(dllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load or lookup failure is passed on with the DLL's path, so the type initializer
            // fails with its cause.
            try
            {
                System.Reflection.Assembly assembly = System.Reflection.Assembly.LoadFrom(dllFile);
                // Passing true makes GetType throw instead of returning null when the type is
                // absent, so that case reaches the catch below.
                Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3019E2Lane4Layers", true);
                // GetMethod returns null for a name the type lacks, which only shows when the
                // matching forwarder below is called.
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
                // The instance is created only after all four lookups have run.
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch(Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler to include debug information.
            CompilerParameters objCompilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            objCompilerParameters.GenerateExecutable = false;

            using (CSharpCodeProvider objCSharpCodeProvider = new CSharpCodeProvider())
            {
                CompilerResults cr = objCSharpCodeProvider.CompileAssemblyFromSource(objCompilerParameters, sourceCodes);
                if (cr.Errors.HasErrors)
                {
                    // Appends each compiler error on a line of its own.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }

        /// <summary>
        /// Each forwarder invokes the shared proxy instance with no arguments and discards any
        /// value the proxy method returns.
        /// </summary>
        public void Draw()
        {
            _DrawMethod.Invoke(_subassemblyProxy, null);       
        }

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
