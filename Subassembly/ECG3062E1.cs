/*
 * Makes sure a compiled proxy assembly exists beside the executing assembly, then forwards calls
 * to it by reflection. The static constructor rebuilds the proxy from a text template in the host
 * application's folder when the proxy is missing or older than the template. It fills the
 * template's placeholders, compiles the text to a DLL, loads it, looks up four methods by name and
 * creates one instance. Those handles and the instance sit in static fields shared by every
 * ECG3062E1 object. Each public method then invokes its counterpart with no arguments.
 */
namespace Subassembly
{
    using System;
    using System.Reflection;
    using System.Windows.Forms;
    using System.IO;
    using Microsoft.CSharp;
    using System.CodeDom.Compiler;

    internal class ECG3062E1
    {
        /// <summary>
        /// Created once in InitializeMethods and used as the target of every forwarded Invoke.
        /// </summary>
        static object _subassemblyProxy = null;
        /// <summary>
        /// Each handle comes from Type.GetMethod, which returns null when the proxy type has no
        /// public method of that name.
        /// </summary>
        static MethodInfo _DrawMethod = null;
        static MethodInfo _GetLogicalNamesMethod = null;
        static MethodInfo _GetInputParametersMethod = null;
        static MethodInfo _GetOutputParametersMethod = null;
        /// <summary>
        /// Runs once, before the type is first used; an exception thrown here reaches callers
        /// wrapped in a TypeInitializationException.
        /// </summary>
        static ECG3062E1()
        {
            // The proxy is written next to this assembly, while the template is read from the
            // executable's folder, which can be a different folder.
            string sourceDLLFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string outputDLLPath = Path.Combine(sourceDLLFolder, "b39641d37cd0431fa59cd95e7734d67a_Proxy.dll");

            string sourceTemplateFolder = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(sourceTemplateFolder, "ProxyDllTemplate.tpl");

            // A rebuild happens when the proxy is absent, or when both files exist and the
            // template was written later. If only the proxy exists, it is reused as is.
            bool needsRecompile = false;
            if (!File.Exists(outputDLLPath))
                needsRecompile = true;
            else
            {
                if (File.Exists(templatePath))
                {
                    DateTime dateTimeProxy = File.GetLastWriteTime(outputDLLPath);
                    DateTime dateTimeTemplate = File.GetLastWriteTime(templatePath);
                    if(dateTimeProxy < dateTimeTemplate)
                        needsRecompile = true;
                }
            }

            if (needsRecompile)
            {
                string sourceCodes = File.ReadAllText(templatePath);
                // Placeholders are replaced as plain text, so each marker in the template must
                // match these strings exactly.
                sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "ECG3062E1");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "b39641d37cd0431fa59cd95e7734d67a");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
                
                //fix the references
                string reference_System_Windows_Forms = "System.Windows.Forms.dll";
                string reference_Microsoft_CSharp = "Microsoft.CSharp.dll";
                string reference_System = "System.dll";

                // These three assemblies are the only references the template code can compile
                // against.
                string[] referencedAssemblies = new string[] { reference_System_Windows_Forms, reference_Microsoft_CSharp, reference_System };

                //delete the existing file.
                if (File.Exists(outputDLLPath))
                    File.Delete(outputDLLPath);

                //compile the codes to dll that we'll use later.
                CompileCodes(sourceCodes, referencedAssemblies, outputDLLPath);
            }

            // Runs whether or not a rebuild happened, so a stale but present proxy is loaded too.
            InitializeMethods(outputDLLPath);
        }

        static void InitializeMethods(string dllFile)
        {
            try
            {
                Assembly DLL = Assembly.LoadFrom(dllFile);
                // The true argument makes GetType throw if the type is absent, and the catch below
                // then wraps that error.
                Type subType = DLL.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ECG3062E1", true);
                _DrawMethod = subType.GetMethod("Draw");
                _GetLogicalNamesMethod = subType.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = subType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = subType.GetMethod("GetOutputParameters");

                // Needs a public parameterless constructor on the proxy type.
                _subassemblyProxy = Activator.CreateInstance(subType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            // The third argument asks the compiler to include debug information.
            var compileParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);

            //let's generate a dll
            compileParameters.GenerateExecutable = false;

            using (var compiler = new CSharpCodeProvider())
            {
                var compileResult = compiler.CompileAssemblyFromSource(compileParameters, sourceCodes);
                if (compileResult.Errors.HasErrors)
                {
                    // Each compiler error's text is appended after the message, one per line.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compileResult.Errors)));
                }
            }
        }

        /// <summary>
        /// Passing null as the argument list fits only parameterless methods, and any return value
        /// is discarded, as it is in the three methods below.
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
