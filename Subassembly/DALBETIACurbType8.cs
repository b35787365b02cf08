/*
 * Keeps a compiled proxy library next to the running assembly and forwards calls to it by
 * reflection. On first use the static constructor rebuilds the library from a text template in the
 * host executable's folder if the library is missing or older than that template. It then loads
 * the library once and stores one proxy instance and four method handles in static fields. Every
 * instance of this class therefore forwards to the same proxy object and shares its state.
 */
using System;
using System.CodeDom.Compiler;
using System.Reflection;
using System.IO;
using System.Windows.Forms;

namespace Subassembly
{
    class DALBETIACurbType8
    {
        /// <summary>
        /// Created once in InitializeMethods and shared by every instance of this class.
        /// </summary>
        private static object _subassemblyProxy;
        /// <summary>
        /// GetMethod by name returns null when the proxy type has no public method of that name,
        /// and throws if the name is overloaded.
        /// </summary>
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;

        /// <summary>
        /// Runs once, before first use of the type; if it throws, later uses of the type fail with
        /// TypeInitializationException.
        /// </summary>
        static DALBETIACurbType8()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            // The library and the template are looked up in different folders, which can differ
            // when this assembly is loaded by a host executable.
            string assemblyDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string dllFile = Path.Combine(assemblyDir, "0001938959f24a33866b1f9d17dba4e5_Proxy.dll");
            string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
            string csTemplateFile = Path.Combine(executableDir, "ProxyDllTemplate.tpl");
            bool isCompile = false;
            // With a library but no template there is nothing to rebuild from, so the library is
            // loaded as it stands.
            if (!File.Exists(dllFile))
                isCompile = true;
            else if (File.Exists(csTemplateFile))
            {
                DateTime dllFileTime = File.GetLastWriteTime(dllFile);
                DateTime csTemplateFileTime = File.GetLastWriteTime(csTemplateFile);
                // If the template was last written after the library, the library is rebuilt;
                // equal timestamps keep the existing library.
                if (dllFileTime < csTemplateFileTime)
                    isCompile = true;
            }

            // Code in the template can use types from these referenced assemblies.
            string[] importAssemblies = { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };

            if (isCompile)
            {
                string proxyCodes = File.ReadAllText(csTemplateFile);

                // Plain text replacement substitutes every occurrence of each placeholder.
                proxyCodes = proxyCodes.Replace("%SubassemblyClassName_Proxy%", "DALBETIACurbType8");
                proxyCodes = proxyCodes.Replace("%XamlFileName_Proxy%", "0001938959f24a33866b1f9d17dba4e5");
                proxyCodes = proxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

                // The old library is deleted first, so a failed compile leaves no library and the
                // next start tries to compile again.
                if (File.Exists(dllFile))
                    File.Delete(dllFile);
                CompileCodes(proxyCodes, importAssemblies, dllFile);
            }

            // Runs on every start, whether or not a compile happened.
            InitializeMethods(dllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            // Any load, lookup or construction failure is passed on with the library's path; a
            // method missing from the type yields a null MethodInfo rather than an exception.
            try
            {
                Assembly proxyDll = Assembly.LoadFrom(dllFile);
                Type classType = proxyDll.GetType("Autodesk.SubassemblyComposer.CivilRuntime.DALBETIACurbType8", true);

                _DrawMethod = classType.GetMethod("Draw");
                _GetLogicalNamesMethod = classType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = classType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = classType.GetMethod("GetOutputParameters");

                // Needs a public parameterless constructor on the proxy type.
                _subassemblyProxy = Activator.CreateInstance(classType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler to include debug information.
            CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);

            parameters.GenerateExecutable = false;

            using (Microsoft.CSharp.CSharpCodeProvider codeProvider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                CompilerResults results = codeProvider.CompileAssemblyFromSource(parameters, sourceCodes);

                if (results.Errors.HasErrors)
                {
                    // The text of each compiler error follows the message, separated by line
                    // breaks.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }


        /// <summary>
        /// No arguments are passed, so the proxy method must take none; exceptions it throws arrive
        /// wrapped in TargetInvocationException.
        /// </summary>
        public void Draw()
        {
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Any value returned by the proxy is discarded.
        /// </summary>
        public void GetLogicalNames()
        {
            _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Same forwarding as Draw, to the proxy's GetOutputParameters.
        /// </summary>
        public void GetOutputParameters()
        {
            _GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Same forwarding as Draw, to the proxy's GetInputParameters.
        /// </summary>
        public void GetInputParameters()
        {
            _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
        }
    }
}
