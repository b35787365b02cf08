using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace Subassembly
{
    // This is the proxy class that makes the host load a certain version of the dll we want to use.
    // Here are the steps:
    // 1. Create a proxy dll with the actual runtime class named CTDRM31.
    // 2. Forward Draw, GetLogicalNames, GetOutputParameters, GetInputParameters calls to its proxy dll object.
    internal class CTDRM31
    {
        // The loaded proxy dll assembly object
        private static object _subassemblyProxy = null;
        // Cache needed method
        private static MethodInfo _DrawMethod = null;
        private static MethodInfo _GetLogicalNamesMethod = null;
        private static MethodInfo _GetInputParametersMethod = null;
        private static MethodInfo _GetOutputParametersMethod = null;

        /// <summary>
        /// Runs once per AppDomain, before the first use of CTDRM31. If CompileCodes throws here,
        /// the exception surfaces as a TypeInitializationException and every later use of the class
        /// fails the same way.
        /// </summary>
        static CTDRM31()
        {
            // Get current Subassemble xaml location (it is non-shadow-copied bin folder)
            string binDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);

            // Construct proxy dll file name with its folder.
            string proxyDllFile = Path.Combine(binDir, "2b384e37b6514e2cabbc52f41320f24f_Proxy.dll");

            // TPL file is in AutoCAD BIN folder.
            string autocadBinFolder = Path.GetDirectoryName(Application.ExecutablePath);
            // The template comes from the host executable's folder, while the dll is written
            // beside this assembly.
            string templateFile = Path.Combine(autocadBinFolder, "ProxyDllTemplate.tpl");

            // Should we compile and load proxy dll?
            bool shouldCompileDll = false;

            // If proxy dll doesn't exists, we must compile.
            if (!File.Exists(proxyDllFile))
                shouldCompileDll = true;
            else
            {
                // use datetime to decide if the dll should be recompiled.
                if (File.Exists(templateFile))
                {
                    // Only last-write times are compared. A dll written at or after the template's
                    // time is treated as current, even if the template content differs.
                    DateTime dllTime = File.GetLastWriteTime(proxyDllFile);
                    DateTime templateTime = File.GetLastWriteTime(templateFile);

                    // If the dll is earlier than the template, we must recompile.
                    if (dllTime < templateTime)
                        shouldCompileDll = true;
                }
                else   // can't find the template file
                {
                    // Without the template there is nothing to rebuild from, so the existing dll
                    // is loaded as it stands.
                }
            }

            if (shouldCompileDll)
            {
                string templateContent = File.ReadAllText(templateFile);
                // These placeholder tokens must appear in the template exactly as written, or they
                // stay unreplaced in the generated source.
                string sourceCode = templateContent.Replace("%SubassemblyClassName_Proxy%", "CTDRM31");
                sourceCode = sourceCode.Replace("%XamlFileName_Proxy%", "2b384e37b6514e2cabbc52f41320f24f");
                sourceCode = sourceCode.Replace("%Version_Proxy%", "10.5.604.0");

                // Dependencies
                // Only these references are passed to the compiler. Anything else the template
                // uses must be reachable through them.
                string[] assemblies = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };

                // Ensure the old proxy dll is deleted before it is rebuilt.
                if (File.Exists(proxyDllFile))
                    File.Delete(proxyDllFile);
                // The old file is deleted first, so if compilation fails the next load will find
                // no dll and try compiling again.
                CompileCodes(sourceCode, assemblies, proxyDllFile);
            }

            InitializeMethods(proxyDllFile);
        }

        // Initialize methods from the assembly (should only called once)
        private static void InitializeMethods(string dllFile)
        {
            try
            {
                // Load the compiled proxy dll
                Assembly dll = Assembly.LoadFrom(dllFile);
                // The type name must match the namespace and class name the template produces
                // after the placeholder replacement above. Passing true makes a mismatch throw
                // instead of returning null.
                Type subClass = dll.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CTDRM31", true);
                _DrawMethod = subClass.GetMethod("Draw");
                _GetLogicalNamesMethod = subClass.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = subClass.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = subClass.GetMethod("GetOutputParameters");
                // The shared instance is created last, so it is only set once all four methods
                // have been looked up.
                _subassemblyProxy = Activator.CreateInstance(subClass);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        // Compile dll from source (only happened once per version change of source dll and xaml)
        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // Setup compile options
            System.CodeDom.Compiler.CompilerParameters compilerOptions = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            // The compiled output is a class library, not an executable.
            compilerOptions.GenerateExecutable = false;

            // Create provider with C#
            using (Microsoft.CSharp.CSharpCodeProvider compiler = new Microsoft.CSharp.CSharpCodeProvider())
            {
                // Try to compile the dll. (Errors here means the compiling process error which may not be able to recovery.)
                System.CodeDom.Compiler.CompilerResults compilingResults = compiler.CompileAssemblyFromSource(compilerOptions, sourceCodes);

                // Check if the dll is compiled successfully
                // Here we stop executing the code if failed, because this is the first step of running the Subassembly.
                // The next step (Subassembly.Draw) is useless when Assembly is not ready.
                // At the same time, we need to let the developer know this crash.
                if (compilingResults.Errors.HasErrors)
                {
                    // The separate errors in the collection are listed, one a line.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compilingResults.Errors)));
                }
            }
        }

        public void Draw()
        {
            // All instances forward to the one static proxy object, and Invoke passes no
            // arguments, so the proxy's Draw must take no parameters.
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
