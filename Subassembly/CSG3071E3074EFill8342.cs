/*
 * Builds, caches and loads a proxy library next to the executing assembly, then forwards four
 * parameterless calls to one shared instance of a type inside it. The static constructor rebuilds
 * the library from a template beside the application executable when the library is absent or
 * older than that template. A rebuild fills three placeholders in the template text and compiles
 * the result to the library path. Loading then resolves the type, looks up four methods by name
 * and creates the instance. All state is static and set once during type initialization, and every
 * instance's forwarding methods use it.
 */
using System;
using System.Reflection;

namespace Subassembly
{
    internal class CSG3071E3074EFill8342
    {
        #region Private Fields

        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;
        #endregion Private Fields

        #region Constructor
        /// <summary>
        /// Runs once per AppDomain; every outcome other than a successful load fails the type
        /// initializer with its cause.
        /// </summary>
        static CSG3071E3074EFill8342()
        {
            _subassemblyProxy = null;
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            // The library is looked for beside this assembly, while the template is looked for
            // beside the application executable, so the two directories can differ.
            string currentPath = System.IO.Path.GetDirectoryName(
                            Assembly.GetExecutingAssembly().Location);
            var dllFile = System.IO.Path.Combine(currentPath,
                            "c2dc9e89398b425a85a6b47803abf0d3_Proxy.dll");

            var exeDir = System.IO.Path.GetDirectoryName(
                            System.Windows.Forms.Application.ExecutablePath);
            var templateFile = System.IO.Path.Combine(exeDir,
                            "ProxyDllTemplate.tpl");

            //rebuild proxy dll when template file is newer than the existing dll's last write time or the proxy dll doesn't exist.
            bool needRebuild = false;
            if (!System.IO.File.Exists(dllFile))
            {
                needRebuild = true;
            }
            else
            {
                if (System.IO.File.Exists(templateFile))
                {
                    System.DateTime dllFileLastWriteTime = System.IO.File.GetLastWriteTime(dllFile);
                    System.DateTime templateFileLastWriteTime = System.IO.File.GetLastWriteTime(templateFile);
                    // Example: a library written before the template's latest change compares
                    // earlier and is rebuilt; equal times keep the cached library.
                    if (dllFileLastWriteTime < templateFileLastWriteTime)
                        needRebuild = true;
                }
                else
                {
                    // No template to compare the cached library against, so nothing is built and
                    // the cached library is loaded as it stands.
                }
            }

            if (needRebuild)
            {
                // Reached whenever the library is missing, even if the template is missing too;
                // ReadAllText then throws and the type initializer fails.
                string templateCodes = System.IO.File.ReadAllText(templateFile);
                // Each Replace swaps every occurrence of its placeholder, so the template may use
                // one several times.
                string sourceCodes = templateCodes.Replace("%SubassemblyClassName_Proxy%", "CSG3071E3074EFill8342");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "c2dc9e89398b425a85a6b47803abf0d3");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

                var winform = "System.Windows.Forms.dll";
                var csharp = "Microsoft.CSharp.dll";
                var system = "System.dll";
                var asmReferenced = new[] { winform, csharp, system };

                // The old library is deleted before compiling; if the compile then fails, no
                // library remains and the next run rebuilds.
                if (System.IO.File.Exists(dllFile))
                    System.IO.File.Delete(dllFile);

                CompileCodes(sourceCodes, asmReferenced, dllFile);
            }

            InitializeMethods(dllFile);
        }

        static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly asm = Assembly.LoadFrom(dllFile);
                // Passing true makes a missing type throw, which the catch below passes on with
                // the library's path.
                Type type = asm.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CSG3071E3074EFill8342", true);

                // GetMethod returns null for an absent name and throws when a public name is
                // overloaded.
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");

                // Needs a public parameterless constructor; a failure here is wrapped by the catch
                // like the lookups above.
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks for debug information, and setting GenerateExecutable to
            // false makes the output a library.
            var parameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
            parameters.GenerateExecutable = false;
            using (var provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                var results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
                // Only errors fail the build, while warnings alone keep the library; the message
                // lists every error and warning, one per line.
                if (results.Errors.HasErrors)
                {
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
                }
            }
        }
        #endregion
        #region Public Methods
        /// <summary>
        /// Each call throws if the proxy has no such method, because its method field stays null.
        /// </summary>
        public void Draw()
        {
            // Passing null arguments suits only parameterless methods, and the invoked method's
            // return value is discarded.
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
        #endregion
    }
}
