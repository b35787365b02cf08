/*
 * Makes sure a proxy assembly compiled from a text template sits beside this assembly, then loads
 * it by reflection and forwards calls to it. The static constructor decides whether to rebuild: it
 * compiles when the proxy file is missing or older than the template, and otherwise reuses the
 * existing file. It then calls InitializeMethods, which caches four method handles and one proxy
 * instance in static fields. Every DALBETIACurbType4A object shares that instance, and each public
 * method invokes its cached handle without arguments.
 */
using System;
using System.Windows.Forms;
namespace Subassembly
{
    internal class DALBETIACurbType4A
    {
        /// <summary>
        /// Runs once, before the first use of the type. If any step throws here, the type fails
        /// with TypeInitializationException and can't be used for the rest of the process.
        /// </summary>
        static DALBETIACurbType4A()
        {
            System.String subassemblyDLLDirPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            System.String proxyDLLFilePath = System.IO.Path.Combine(subassemblyDLLDirPath, "9b7bfd6c3edb48dd908700e8631be1f7_Proxy.dll");

            // The template is read from the host executable's directory, while the proxy is
            // written next to this assembly, so the two directories can differ.
            System.String exeDir = System.IO.Path.GetDirectoryName(Application.ExecutablePath);
            System.String proxyDLLTemplateFilePath = System.IO.Path.Combine(exeDir, "ProxyDllTemplate.tpl");

            bool needToRecreateProxyDLL = false;
            if (false == System.IO.File.Exists(proxyDLLFilePath))
            {
                needToRecreateProxyDLL = true;
            }
            else if (System.IO.File.Exists(proxyDLLTemplateFilePath))
            {
                System.DateTime proxyDLLDate = System.IO.File.GetLastWriteTime(proxyDLLFilePath);
                System.DateTime proxyDLLTemplateDate = System.IO.File.GetLastWriteTime(proxyDLLTemplateFilePath);

                // Compares write times: a proxy written at 10:00 against a template saved at 11:00
                // triggers a rebuild. Equal times do not.
                if (proxyDLLDate < proxyDLLTemplateDate)
                    needToRecreateProxyDLL = true;
            }
            else
            {
                // With a proxy present and no template, nothing is rebuilt and the existing proxy
                // is loaded below.
            }

            if (needToRecreateProxyDLL)
            {
                // This read is reached both when the template is newer and when the proxy is
                // missing. In the second case no template check has run, so a missing template
                // makes this line throw.
                System.String templateSourceCodes = System.IO.File.ReadAllText(proxyDLLTemplateFilePath);

                // Replace substitutes every occurrence of each placeholder, ordinally and
                // case-sensitively.
                System.String proxySourceCodes = templateSourceCodes.Replace("%SubassemblyClassName_Proxy%", "DALBETIACurbType4A");
                proxySourceCodes = proxySourceCodes.Replace("%XamlFileName_Proxy%", "9b7bfd6c3edb48dd908700e8631be1f7");
                proxySourceCodes = proxySourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                // References are given as bare file names, not full paths.
                System.String windowFormsDLLPath = "System.Windows.Forms.dll";
                System.String csharpDLLPath = "Microsoft.CSharp.dll";
                System.String systemDLLPath = "System.dll";
                System.String[] referencedAsms = new System.String[]
                {
                    windowFormsDLLPath, csharpDLLPath, systemDLLPath
                };

                // Deleting first means a failed compile leaves no proxy on disk. The next run then
                // finds it missing and tries to compile again.
                if (System.IO.File.Exists(proxyDLLFilePath))
                    System.IO.File.Delete(proxyDLLFilePath);

                CompileCodes(proxySourceCodes, referencedAsms, proxyDLLFilePath);
            }

            InitializeMethods(proxyDLLFilePath);
        }

        private static void InitializeMethods(System.String dllFile)
        {
            try
            {
                // Dynamically load proxy class from DLL and create an instance
                System.Reflection.Assembly assem = System.Reflection.Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw instead of returning null. The catch
                // below passes that exception on with the proxy's path.
                System.Type classType_Proxy = assem.GetType("Autodesk.SubassemblyComposer.CivilRuntime.DALBETIACurbType4A", true);

                // Import methods
                _DrawMethod = classType_Proxy.GetMethod("Draw");
                _GetLogicalNamesMethod = classType_Proxy.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = classType_Proxy.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = classType_Proxy.GetMethod("GetOutputParameters");

                // Create instance of proxy class
                _subassemblyProxy = System.Activator.CreateInstance(classType_Proxy);
            }
            catch (System.Exception e)
            {
                throw new System.ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(System.String sourceCodes, System.String[] assembliesReferenced, System.String outputDLLPath)
        {
            // The third argument asks the compiler to include debug information alongside the
            // output assembly.
            System.CodeDom.Compiler.CompilerParameters compilerParameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);

            // make sure that here Executable is set to FALSE
            compilerParameters.GenerateExecutable = false;

            Microsoft.CSharp.CSharpCodeProvider cSharpCodeProvider = new Microsoft.CSharp.CSharpCodeProvider();
            try
            {
                System.CodeDom.Compiler.CompilerResults cr = cSharpCodeProvider.CompileAssemblyFromSource(compilerParameters, sourceCodes);
                if (true == cr.Errors.HasErrors)
                {
                    // Each CompilerError is turned into text and put on its own line of the
                    // exception message.
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
            finally
            {
                if (null != cSharpCodeProvider)
                    cSharpCodeProvider.Dispose();
            }
        }
        
        /// <summary>
        /// These initializers run before the static constructor body, so they never overwrite what
        /// InitializeMethods stores.
        /// </summary>
        private static System.Object _subassemblyProxy = null;
        private static System.Reflection.MethodInfo _DrawMethod = null;
        private static System.Reflection.MethodInfo _GetLogicalNamesMethod = null;
        private static System.Reflection.MethodInfo _GetInputParametersMethod = null;
        private static System.Reflection.MethodInfo _GetOutputParametersMethod = null;

        public void Draw()
        {
            // Passing null as the arguments only works for a parameterless Draw. Any exception
            // thrown inside the proxy arrives wrapped in TargetInvocationException, and the return
            // value is discarded.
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
