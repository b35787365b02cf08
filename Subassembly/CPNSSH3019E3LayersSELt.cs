using System;
using System.Reflection;
using System.Windows.Forms;
using System.IO;
using Microsoft.CSharp;
using System.CodeDom.Compiler;

namespace Subassembly
{
    class CPNSSH3019E3LayersSELt
    {
        /// <summary>
        /// All fields are static, so every instance forwards to one shared proxy object.
        /// </summary>
        private static Object _subassemblyProxy = null;//This is the created instance of _subassembly_Proxy
        private static MethodInfo _DrawMethod = null;//This records the "Draw" method info in _subassembly_Proxy, for the later calling
        private static MethodInfo _GetLogicalNamesMethod = null;//This records the "GetLogicalNames" method info in _subassembly_Proxy, for the later calling
        private static MethodInfo _GetInputParametersMethod = null;//This records the "GetInputParameters" method info in _subassembly_Proxy, for the later calling
        private static MethodInfo _GetOutputParametersMethod = null;//This records the "GetOutputParameters" method info in _subassembly_Proxy, for the later calling

        static CPNSSH3019E3LayersSELt()
        {
            //get the dir name of the current assembly dll.
            string myDllDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            //get the dll file path of the proxy assembly.
            string proxyDll = Path.Combine(myDllDir, "c750d3ca848549e497148185fbb08028_Proxy.dll");

            //get the template file path of ProxyDllTemplate.tpl, that should be copied to the bin directory when building this solution
            string proxyTemplateDir = Path.GetDirectoryName(Application.ExecutablePath);
            // The template is looked up beside the host executable, not beside this dll, unlike
            // the proxy path above.
            string proxyTemplateFile = Path.Combine(proxyTemplateDir, "ProxyDllTemplate.tpl");

            //check if we need to (re)compile the code.
            bool needCompile = false;//default value is false, (re)compile because (1)proxy dll missing;(2)proxy dll is outdated.
            // A missing dll forces a compile even without a template, so ReadAllText below then
            // throws FileNotFoundException and the static constructor fails.
            if (!File.Exists(proxyDll))
            {
                needCompile = true;
            }
            else if(File.Exists(proxyTemplateFile))
            {
                DateTime dllTime = File.GetLastWriteTime(proxyDll);
                DateTime templateTime = File.GetLastWriteTime(proxyTemplateFile);
                // Only strictly older dlls are rebuilt; equal timestamps keep the existing proxy.
                if (dllTime < templateTime)
                {
                    needCompile = true;
                }
            }
            else
            {
                //template file is missing, we don't compile code, just load the existed proxy assembly.
            }

            if (needCompile)
            {
                string sourceCode = File.ReadAllText(proxyTemplateFile);
                // These placeholders must match the template text exactly; an unmatched one stays
                // in the source and usually breaks the compile.
                sourceCode = sourceCode.Replace("%SubassemblyClassName_Proxy%", "CPNSSH3019E3LayersSELt");
                sourceCode = sourceCode.Replace("%XamlFileName_Proxy%", "c750d3ca848549e497148185fbb08028");
                sourceCode = sourceCode.Replace("%Version_Proxy%", "10.5.604.0");

                //Prepare the referenced assemblies
                string windowsFormsDll = "System.Windows.Forms.dll";
                string cSharpDll = "Microsoft.CSharp.dll";
                string systemDll = "System.dll";
                string[] assembliesReferenced = { windowsFormsDll, cSharpDll, systemDll };

                //delete the existed file before compiling
                if (File.Exists(proxyDll))
                {
                    // Deleting first means a failed compile leaves no proxy at all rather than a
                    // stale one, and the next start will try to compile again.
                    File.Delete(proxyDll);
                }

                //Compile source code
                CompileCodes(sourceCode, assembliesReferenced, proxyDll);
            }

            //Initialize methods for use later.
            InitializeMethods(proxyDll);
        }

        /// <summary>
        /// Initialize methods for use later
        /// </summary>
        /// <param name="dllFile"></param>
        private static void InitializeMethods(string dllFile)
        {
            try {
                Assembly assembly = Assembly.LoadFrom(dllFile);
                // The full type name is fixed here, so the template must declare this exact
                // namespace and class; the true flag makes a mismatch throw, which the catch below
                // then passes on.
                Type subassemblyProxyType = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSSH3019E3LayersSELt", true);
                _DrawMethod = subassemblyProxyType.GetMethod("Draw");
                _GetLogicalNamesMethod = subassemblyProxyType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = subassemblyProxyType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = subassemblyProxyType.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(subassemblyProxyType);
            }
            catch(Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        /// <summary>
        /// Compile source codes with provided referenced assemblies.
        /// </summary>
        /// <param name="sourceCodes"></param>
        /// <param name="assembliesReferenced"></param>
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The true flag asks for debug information; passing an output path writes the
            // assembly to disk, which Assembly.LoadFrom needs.
            CompilerParameters cp = new CompilerParameters(assembliesReferenced, outputDLLPath, true);

            cp.GenerateExecutable = false;
            using (CSharpCodeProvider codeProvider = new CSharpCodeProvider())
            {
                CompilerResults cr = codeProvider.CompileAssemblyFromSource(cp, sourceCodes);

                if (cr.Errors.HasErrors)
                {
                    // Thrown from the static constructor, this surfaces as
                    // TypeInitializationException and the type stays unusable for the rest of the
                    // process.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }

        /// <summary>
        /// Each forwarder passes no arguments and discards any return value, so the proxy methods
        /// must take no parameters.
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
