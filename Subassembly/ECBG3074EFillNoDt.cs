using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using System.CodeDom.Compiler;
using Microsoft.CSharp;

namespace Subassembly
{
    internal class ECBG3074EFillNoDt
    {
        static private object _subassemblyProxy = null;
        static private MethodInfo _DrawMethod = null;
        static private MethodInfo _GetLogicalNamesMethod = null;
        static private MethodInfo _GetInputParametersMethod = null;
        static private MethodInfo _GetOutputParametersMethod = null;

        static ECBG3074EFillNoDt()
        {
            //generate the proxy
            string executingDLLFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDLLFile = Path.Combine(executingDLLFolder, "58e96b66bd5a4f12b678110fb0d98d7d" + "_Proxy.dll");

            string autoCADProcessPath = Path.GetDirectoryName(Application.ExecutablePath);
            string templateFileName = Path.Combine(autoCADProcessPath, "ProxyDllTemplate.tpl");

            //re-generate the proxy dll if it does not exist, or the time stamp of the template file is later than that of the proxy dll.
            bool regenerateDLL = false;
            // A missing proxy forces a rebuild even when the template is also missing, in which
            // case the ReadAllText call below throws from the static constructor and the type
            // becomes unusable for the process.
            if (!File.Exists(proxyDLLFile))
            {
                regenerateDLL = true;
            }
            else if (File.Exists(templateFileName))
            {
                DateTime dateTimeOfDLL = File.GetLastWriteTime(proxyDLLFile);
                DateTime dateTimeOfTemplate = File.GetLastWriteTime(templateFileName);
                // Rebuild only when the template is strictly newer; equal timestamps keep the
                // existing proxy.
                if (dateTimeOfDLL < dateTimeOfTemplate)
                {
                    regenerateDLL = true;
                }
            }
            else
            {
                // Reached only when the proxy DLL exists but the template is missing, so the
                // existing proxy is loaded as it stands.
            }
            if (regenerateDLL)
            {
                //load the template from installed folder and replace the variables with the ones from the current running the C3D.
                string templateString = File.ReadAllText(templateFileName);
                string sourceCodes = templateString.Replace("%SubassemblyClassName_Proxy%", "ECBG3074EFillNoDt");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "58e96b66bd5a4f12b678110fb0d98d7d");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                //specify the assamblies that are references to compile the codes.
                String dllReferenced_winforms = "System.Windows.Forms.dll";
                String dllReferenced_cscompiler = "Microsoft.CSharp.dll";
                String dllReferenced_system = "System.dll";
                string[] assembliesReferenced = { dllReferenced_winforms, dllReferenced_cscompiler, dllReferenced_system };
                // The old proxy is deleted before compiling, so a compile failure leaves no proxy
                // and the next load will try to rebuild again.
                if (File.Exists(proxyDLLFile))
                {
                    File.Delete(proxyDLLFile);
                }

                CompileCodes(sourceCodes, assembliesReferenced, proxyDLLFile);
            }

            InitializeMethods(proxyDLLFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load, type lookup or construction failure is passed on with the proxy's path, so
            // the type initializer fails with its cause.
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw rather than return null.
                Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ECBG3074EFillNoDt", true);

                _DrawMethod = proxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");

                _subassemblyProxy = Activator.CreateInstance(proxyType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information to be included in the compiled proxy.
            CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            
            using (CSharpCodeProvider codeProvider = new CSharpCodeProvider())
            {
                CompilerResults results = codeProvider.CompileAssemblyFromSource(parameters, sourceCodes);
                // The exception propagates out of the static constructor, so it arrives as a
                // TypeInitializationException on first use of this class.
                if (results.Errors.HasErrors)
                {
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }

        /// <summary>
        /// All four forwarders call parameterless proxy methods on one shared static instance and
        /// discard any return value.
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
