using System;
using System.IO;
using System.Reflection;
using System.CodeDom.Compiler;
using System.Windows.Forms;

namespace Subassembly
{    
    /// <summary>
    /// Forwards drawing and parameter requests to a proxy class that is compiled at run time from a
    /// template and loaded by reflection.
    /// </summary>
    internal class BRATEVAN3018E3LanePGLRight
    {
        private static object _subassemblyProxy;
        private static MethodInfo _DrawMethod;
        private static MethodInfo _GetLogicalNamesMethod;
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;
        
        static BRATEVAN3018E3LanePGLRight()
        {
            //Initialize to null first
            _subassemblyProxy = null;
            // The method fields start out null; a loading failure fails the type initializer.
            _DrawMethod = null;
            _GetLogicalNamesMethod = null;
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;

            //Get the path to folder of Subassembly Composer DLL (Which is different from ACC's executable)
            string runtimePath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            // The proxy DLL sits next to this assembly, while the template is read from the host
            // executable's folder.
            string SAProxyDllPath = Path.Combine(runtimePath, "8fe05e662e9749b589a1078ab8308316_Proxy.dll");

            //Get the path to template file
            string ACCFolderPath = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string templateFilePath = Path.Combine(ACCFolderPath, "ProxyDllTemplate.tpl");

            //Check in case we need to write the file down
            bool needToWriteDLLFile = false;

            if (!File.Exists(SAProxyDllPath))
            {
                needToWriteDLLFile = true;
            }
            else
            {
                if (File.Exists(templateFilePath))
                {
                    //Getting write time of existing DLL
                    DateTime dllWriteTime = File.GetLastWriteTime(SAProxyDllPath);

                    //Getting write time of template file 
                    DateTime templateFileWriteTime = File.GetLastWriteTime(templateFilePath);

                    // A rebuild happens only when the DLL is strictly older than the template;
                    // equal write times keep the existing DLL.
                    if (dllWriteTime < templateFileWriteTime)
                        needToWriteDLLFile = true;
                }
                else
                {
                    //No template: the existing DLL is loaded as it stands
                }
            }

            if (needToWriteDLLFile)
            {
                //Read the file into a string
                string fileContent = File.ReadAllText(templateFilePath);

                //Replace the placeholder references throughout file content     
                fileContent = fileContent.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3018E3LanePGLRight");
                // These replacements fill the template's placeholders, so the generated class is
                // named to match the type looked up after loading.
                fileContent = fileContent.Replace("%XamlFileName_Proxy%", "8fe05e662e9749b589a1078ab8308316");
                fileContent = fileContent.Replace("%Version_Proxy%", "10.5.604.0");

                //Get the assemblies referenced to compile this assembly
                string winformAssembly = "System.Windows.Forms.dll";
                string microsoftCSharpAssembly = "Microsoft.CSharp.dll";
                string coreAssembly = "System.dll";
                string[] assembliesReferenced = {
                    winformAssembly,
                    microsoftCSharpAssembly,
                    coreAssembly
                };

                // The old DLL is removed first so the compiler writes a fresh file at the same
                // path.
                if (File.Exists(SAProxyDllPath))
                    File.Delete(SAProxyDllPath);

                //Compile the file then
                CompileCodes(fileContent, assembliesReferenced, SAProxyDllPath);
            }

            InitializeMethods(SAProxyDllPath);
        }
        
        private static void InitializeMethods(string dllFile)
        {
            try
            {
                //Load the dll as an assembly
                Assembly assembly = Assembly.LoadFrom(dllFile);

                //Get the type of the class already
                Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3018E3LanePGLRight", true);
                
                //Getting the methods available
                _DrawMethod = type.GetMethod("Draw");
                _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
                _GetInputParametersMethod = type.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
                _subassemblyProxy = Activator.CreateInstance(type);
            }
            catch (Exception e)
            {
                //Something happened where dll file is saved but cannot be loaded
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
        }

        private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
            //Setting up all the information to compile a DLL
            CompilerParameters cp = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            cp.GenerateExecutable = false; //Won't have any executable to run it downright

            //Create provider of C#
            using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                //Compile based on the parameters
                CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);
                if (cr.Errors.HasErrors)
                {
                    // Thrown from inside the static constructor, this surfaces to callers as a
                    // TypeInitializationException, and the class cannot be used afterwards.
                    throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
                }
            }
        }
        
        public void Draw()
        {
            // All instances share one static proxy object and its method handles, created once
            // when the class is first used.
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
