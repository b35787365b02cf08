/*
 * Builds a proxy DLL from a text template when needed, loads it, and forwards four parameterless
 * calls to one shared object created from a type inside it. The static constructor compiles when
 * the DLL is absent, or when the template exists and was saved after the DLL. Before compiling, it
 * replaces the template's placeholders with this class name, a file-name stem and a version
 * string. InitializeMethods then loads the DLL, looks up four methods and creates the object, all
 * held in static fields shared by every instance. A failure in compiling or loading escapes the
 * type initializer, so the class cannot be used afterwards.
 */
namespace Subassembly
{
    using System;
    using System.IO;
    using System.Reflection;
    using System.Windows.Forms;
    
    
    internal class ELSALIOLaneRt
    {
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;
        
        /// <summary>
        /// Runs once per process before first use. A missing template with an existing DLL loads
        /// the DLL as it stands.
        /// </summary>
        static ELSALIOLaneRt()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;
            // The DLL is looked for beside this assembly, but the template beside the running
            // program's executable, so the two folders can differ.
            string assemblyFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string dllFile = Path.Combine(assemblyFolder, "225199830a2a46769e478501aeed4091_Proxy.dll");
            string programFolder = Path.GetDirectoryName(Application.ExecutablePath);
            string codeFile = Path.Combine(programFolder, "ProxyDllTemplate.tpl");
            Boolean compileDLLNeeded = false;
            if(!File.Exists(dllFile))
            {
                compileDLLNeeded = true;
            }
            else
            {
                // With no template the existing DLL cannot be checked or rebuilt, so it is loaded
                // as it stands.
                if(File.Exists(codeFile))
                {
                    DateTime lastDLLFileTime = File.GetLastWriteTime(dllFile);
                    DateTime lastCodeFileTime = File.GetLastWriteTime(codeFile);
                    // The comparison is strict, so equal timestamps keep the DLL. For example, a
                    // DLL written at 10:00 is rebuilt if the template was saved at 10:05, and kept
                    // if the template was saved at 9:55.
                    if(lastDLLFileTime < lastCodeFileTime)
                    {
                        compileDLLNeeded = true;
                    }
                }
                else
                {
                    // Without a template the existing DLL is loaded below.
                }
            }
            if (compileDLLNeeded)
            {
                // Each placeholder is replaced at every place it occurs, so the compiled code
                // carries this class name, the stem used in the DLL's file name and the version
                // string.
                string codes = File.ReadAllText(codeFile);
                codes = codes.Replace("%SubassemblyClassName_Proxy%", "ELSALIOLaneRt");
                codes = codes.Replace("%XamlFileName_Proxy%", "225199830a2a46769e478501aeed4091");
                codes = codes.Replace("%Version_Proxy%", "10.5.604.0");
                string formDll = "System.Windows.Forms.dll";
                string csharpDll = "Microsoft.CSharp.dll";
                string coreDll = "System.dll";
                // These are the only references passed to the compiler, so the template is
                // compiled against them alone.
                string[] referencedAssemblies = new string[] {
                        formDll,
                        csharpDll,
                        coreDll};
                if (File.Exists(dllFile))
                {
                    // The old DLL is removed first so that the compiler writes a new file at the
                    // same path.
                    File.Delete(dllFile);
                }
                CompileCodes(codes, referencedAssemblies, dllFile);
            }
            InitializeMethods(dllFile);
        }

        static private void InitializeMethods(string dllFile)
        {
            try
            {
                // Any failure here, such as a missing type, is passed on with the DLL's path, which
                // fails the type initializer with its cause.
                Assembly asmToRun = Assembly.LoadFrom(dllFile);

                // Passing true makes GetType throw if the type is absent, and the catch below
                // passes that exception on.
                Type type = asmToRun.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ELSALIOLaneRt", true);
                // Each lookup is by name among public methods. An overloaded name makes GetMethod
                // throw, and the catch below wraps that exception.
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
                // CreateInstance needs a public parameterless constructor. This single object
                // serves every ELSALIOLaneRt instance.
                _subassemblyProxy = System.Activator.CreateInstance(type);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }
        
        static private void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information, and the assembly is written to
            // outputDLLPath.
            System.CodeDom.Compiler.CompilerParameters cp = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);

            cp.GenerateExecutable = false;
            // Invoke compilation of the source file.
            using (Microsoft.CSharp.CSharpCodeProvider cSharpCodeProvider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                System.CodeDom.Compiler.CompilerResults cr = cSharpCodeProvider.CompileAssemblyFromSource(cp, sourceCodes);

                // The message puts each entry of the collection on its own line.
                if (cr.Errors.HasErrors)
                {
                    //	we ignore warnings
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }
        
        /// <summary>
        /// Each wrapper passes no arguments and drops any return value, so a proxy method that
        /// takes parameters makes Invoke throw. An exception thrown inside the proxy method arrives
        /// wrapped in a TargetInvocationException.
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
