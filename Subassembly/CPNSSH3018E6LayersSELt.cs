/*
 * Builds a proxy assembly at run time and forwards four parameterless calls to it. The static
 * constructor checks whether the proxy DLL beside this assembly needs building. If it does, it
 * compiles the DLL from a template in the application's executable folder. It then loads the DLL
 * and caches one proxy instance and four MethodInfo handles in static fields. Every instance of
 * this class forwards to that one shared proxy object, so all instances share its state.
 */
using System;
using System.Reflection;
using System.CodeDom.Compiler;
using Microsoft.CSharp;
using System.Windows.Forms;

namespace Subassembly
{
    /// <summary>
    /// Holds no per-instance state; every field is static and is filled once by the type
    /// initializer.
    /// </summary>
    class CPNSSH3018E6LayersSELt
    {
        /// <summary>
        /// The proxy object created by InitializeMethods, shared by all instances and the target of
        /// every forwarded call.
        /// </summary>
        static object _subassemblyProxy;
        /// <summary>
        /// Each handle is found by name with GetMethod and stays null if the proxy type has no
        /// public method of that name.
        /// </summary>
        static MethodInfo _DrawMethod;
        static MethodInfo _GetLogicalNamesMethod;
        static MethodInfo _GetInputParametersMethod;
        static MethodInfo _GetOutputParametersMethod;

        /// <summary>
        /// Runs once per AppDomain, before first use of the type. A proxy load failure fails the
        /// type initializer with its cause.
        /// </summary>
        static CPNSSH3018E6LayersSELt()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            string directoryPath = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string proxyDllFile = System.IO.Path.Combine(directoryPath, "7f77fcbf94af4ae5965e0a38bcb2915c_Proxy.dll");
            string proxyTemplateFile = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), "ProxyDllTemplate.tpl");

            // Rebuilds when the DLL is absent, or when it is older than the template; a DLL that
            // is newer than the template is reused.
            bool needBuildProxyDll = false;
            if (!System.IO.File.Exists(proxyDllFile))
            {
                needBuildProxyDll = true;
            }
            else
            {
                if (System.IO.File.Exists(proxyTemplateFile))
                {
                    if (System.IO.File.GetLastWriteTime(proxyDllFile) < System.IO.File.GetLastWriteTime(proxyTemplateFile))
                    {
                        needBuildProxyDll = true;
                    }
                }
                else
                {
                    // DLL exists but template is missing. The existing DLL is loaded as it stands.
                }
            }

            if (needBuildProxyDll)
            {
                // When the DLL is missing the template must exist, since ReadAllText throws
                // otherwise and the type initializer fails.
                string templateCodes = System.IO.File.ReadAllText(proxyTemplateFile);
                // Fills the three template placeholders with this class name, the DLL file-name
                // stem and a version string to produce the proxy source.
                string sourceCodes = templateCodes.Replace("%SubassemblyClassName_Proxy%", "CPNSSH3018E6LayersSELt");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "7f77fcbf94af4ae5965e0a38bcb2915c");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                string system_windows_forms = "System.Windows.Forms.dll";
                string Microsoft_CSharp_dll = "Microsoft.CSharp.dll";
                string system_dll = "System.dll";
                string[] assemblies = new string[] { system_windows_forms, Microsoft_CSharp_dll, system_dll };

                // Removes the outdated DLL so the compiler writes a fresh file at the same path.
                if (System.IO.File.Exists(proxyDllFile))
                {
                    System.IO.File.Delete(proxyDllFile);
                }
                CompileCodes(sourceCodes, assemblies, proxyDllFile);
            }

            // Runs on both paths and loads whichever file now sits at proxyDllFile.
            InitializeMethods(proxyDllFile);
        }

        private static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
                // throwOnError makes a missing type raise here instead of yielding null. The catch
                // below passes it on, along with any load or construction failure.
                Type typeProxy = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSSH3018E6LayersSELt", throwOnError: true);

                _DrawMethod = typeProxy.GetMethod("Draw");
                _GetLogicalNamesMethod = typeProxy.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = typeProxy.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = typeProxy.GetMethod("GetOutputParameters");

                // Needs a public parameterless constructor on the proxy type; the instance is
                // created only after all four lookups.
                _subassemblyProxy = Activator.CreateInstance(typeProxy);
            }
            catch (Exception e)
            {
                // Wraps any failure with the DLL path; raised from the static constructor, it
                // reaches callers as TypeInitializationException.
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument requests debug information, and GenerateExecutable false makes
            // the output a class library.
            CompilerParameters compilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            compilerParameters.GenerateExecutable = false;
            using (Microsoft.CSharp.CSharpCodeProvider csProvider = new CSharpCodeProvider())
            {
                CompilerResults compileResult = csProvider.CompileAssemblyFromSource(compilerParameters, sourceCodes);
                // Only errors fail the build and warnings are ignored; the message lists each
                // compiler error on its own line.
                if (compileResult.Errors.HasErrors)
                {
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compileResult.Errors)));
                }
            }
        }

        /// <summary>
        /// Calls the proxy's Draw with no arguments and discards any return value; exceptions
        /// thrown by the proxy arrive wrapped in TargetInvocationException.
        /// </summary>
        public void Draw()
        {
            _DrawMethod.Invoke(_subassemblyProxy, null);
        }

        /// <summary>
        /// Uses the same forwarding pattern as Draw, with its own cached handle.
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
