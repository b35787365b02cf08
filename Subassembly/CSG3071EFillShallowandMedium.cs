/*
 * Gives callers a wrapper whose four public methods forward, by reflection, to a proxy object in a
 * separately built library. The static constructor runs once before first use. It decides whether
 * the library must be rebuilt from a template, compiles it if so, then loads it and caches the
 * proxy instance and its method handles in static fields. Every wrapper instance therefore shares
 * one proxy, and the forwarding methods depend on that setup having succeeded.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace Subassembly
{
    internal class CSG3071EFillShallowandMedium
    {
        /// <summary>
        /// One proxy instance, created at load time and shared by all wrapper instances; each
        /// forwarding call targets it.
        /// </summary>
        private static object _subassemblyProxy = null;
        private static MethodInfo _DrawMethod = null;
        private static MethodInfo _GetLogicalNamesMethod = null;
        private static MethodInfo _GetInputParametersMethod = null;
        private static MethodInfo _GetOutputParametersMethod = null;

        static CSG3071EFillShallowandMedium()
        {
            // The rebuilt helper library goes beside this assembly, while the template is looked
            // up beside the host executable.
            string curAsmPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            // The library's file name is built from the same string that fills the template's XAML
            // placeholder below.
            string dllTargetPath = Path.Combine(curAsmPath, "7a3f19a15d494f29b40ea2127fc99396" + "_Proxy.dll");

            string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(executableDir, "ProxyDllTemplate.tpl");

            // Rebuild when the library is missing, or when both files exist and the template's
            // last write time is strictly later; with no template, an existing library is kept as
            // is.
            bool needRecreateDll = false;
            if (!File.Exists(dllTargetPath))
                needRecreateDll = true;
            else if (File.Exists(templatePath))
            {
                if ( File.GetLastWriteTime(dllTargetPath) < File.GetLastWriteTime(templatePath))
                    needRecreateDll = true;
            }
            else
            {
                // there is no template, means inside Civil 3D assembly folder, don't need recreate
            }

            if ( needRecreateDll == true )
            {
                // Get source codes from template
                string templateFileContents = File.ReadAllText(templatePath);
                // The class-name placeholder must receive the same name that InitializeMethods
                // looks up, or loading will find no type.
                string sourceCodes = templateFileContents.Replace("%SubassemblyClassName_Proxy%", "CSG3071EFillShallowandMedium").Replace("%XamlFileName_Proxy%", "7a3f19a15d494f29b40ea2127fc99396").Replace("%Version_Proxy%", "10.5.604.0");

                // Prepare referenced assemblies
                string sysDllFormPath = "System.Windows.Forms.dll";
                string sysDllCSharpPath = "Microsoft.CSharp.dll";
                string sysDllSysPath = "System.dll";

                string[] assembliesReferenced = new string[] { sysDllFormPath, sysDllCSharpPath, sysDllSysPath };

                // Recreate new subassembly proxy dll
                if ( File.Exists(dllTargetPath) )
                    File.Delete(dllTargetPath);

                // The old file is deleted first, so the compiler writes fresh output at the same
                // path that InitializeMethods then loads.
                CompileCodes(sourceCodes, assembliesReferenced, dllTargetPath);
            }

            // Load proxy .Net file here:
            InitializeMethods(dllTargetPath);
        }

        /// <summary>
        /// Loads the library, resolves the proxy type by its full name, caches four method handles
        /// and creates the shared instance. Any failure is rethrown wrapped with the file path,
        /// including a missing type, since GetType is told to throw.
        /// </summary>
        private static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly asm = Assembly.LoadFrom(dllFile);
                
                Type t = asm.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CSG3071EFillShallowandMedium", true);
                
                // GetMethod returns null for a missing name rather than throwing, so a missing
                // member only shows up when its forwarding method is called.
                _DrawMethod = t.GetMethod("Draw");
                _GetLogicalNamesMethod = t.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = t.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = t.GetMethod("GetOutputParameters");

                _subassemblyProxy = Activator.CreateInstance(t);
            }
            catch ( Exception e )
            {
                // why some products don't have .Net Runtime CSharp
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        /// <summary>
        /// The third constructor argument asks for debug information. On any compiler error, all
        /// error entries are joined one per line into the exception message.
        /// </summary>
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            System.CodeDom.Compiler.CompilerParameters cp = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            cp.GenerateExecutable = false;
                   
            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                System.CodeDom.Compiler.CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);
                if (cr.Errors.HasErrors)
                {
                    throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }
        
        /// <summary>
        /// Each forwarding method calls the matching proxy method with no arguments and discards
        /// any return value; exceptions thrown inside the proxy arrive wrapped in
        /// TargetInvocationException.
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
