using System;
using System.IO;
using System.CodeDom.Compiler;
using System.Reflection;
using System.Windows.Forms;

namespace Subassembly
{
    class CCZC41FS41BSDWMore430711E
    {
		#region Static
        private static object _subassemblyProxy;

        // display mode method
        private static MethodInfo _DrawMethod;

        // set logical names
        private static MethodInfo _GetLogicalNamesMethod;
        
        // Setup Parameters methods
        private static MethodInfo _GetInputParametersMethod;
        private static MethodInfo _GetOutputParametersMethod;


        static CCZC41FS41BSDWMore430711E()
        {
            _subassemblyProxy = null;

            // display mode method
           _DrawMethod = null;

            // set logical names
            _GetLogicalNamesMethod = null;

            // Setup Parameters methods
            _GetInputParametersMethod = null;
            _GetOutputParametersMethod = null;
			
			string assemblyLocation = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            string compilePath = Path.Combine(assemblyLocation, "706a257fd8504127b3ab8fd8784b21c3_Proxy.dll");
			
			string exeFolder = Path.GetDirectoryName(Application.ExecutablePath);
            string templatePath = Path.Combine(exeFolder, "ProxyDllTemplate.tpl");
			
			bool recompileNeeded = false;
			
			if (File.Exists(compilePath) == false)
				recompileNeeded = true;
			else
			{
				DateTime dllWriteTime = File.GetLastWriteTime(compilePath);
				DateTime templateWriteTime = File.GetLastWriteTime(templatePath);
				
				// Rebuild only when the template exists and was written after the DLL; equal
				// timestamps, or no template, keep the existing DLL.
				if (File.Exists(templatePath) && dllWriteTime < templateWriteTime)
					recompileNeeded = true;
			}
			
			if (recompileNeeded)
			{
				// read the template string
				string sourceCodes = File.ReadAllText(templatePath);
				
				// replace text
				sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "CCZC41FS41BSDWMore430711E");
				sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "706a257fd8504127b3ab8fd8784b21c3");
				sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
				
				// prepare the referenced assemblies.
				string winFormsAssembly = "System.Windows.Forms.dll";
				string cSharpAssembly = "Microsoft.CSharp.dll";
				string dotNetFrameworkAssembly = "System.dll";
				
				string[] assembliesReferenced = { winFormsAssembly, cSharpAssembly, dotNetFrameworkAssembly };
				
				// compile Codes
				if (File.Exists(compilePath))
					File.Delete(compilePath);
				
				CompileCodes(sourceCodes, assembliesReferenced, compilePath);
			}
			
			// Reached with a fresh build, an up-to-date DLL or a DLL with no template. If
			// CompileCodes throws, this line is never reached and the type initializer fails.
			InitializeMethods(compilePath);
		}
		
		private static void InitializeMethods(string dllFile)
        {
            // Any load, lookup or construction failure is passed on with the DLL's path, so the
            // type initializer fails with its cause.
            try
            {
                Assembly asm = Assembly.LoadFrom(dllFile);
				// The second argument makes a missing type throw instead of returning null, so a
				// missing type also lands in the catch.
				Type asmType = asm.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CCZC41FS41BSDWMore430711E", true);
                _DrawMethod = asmType.GetMethod("Draw");

                _GetLogicalNamesMethod = asmType.GetMethod("GetLogicalNames");

                _GetInputParametersMethod = asmType.GetMethod("GetInputParameters");
                _GetOutputParametersMethod = asmType.GetMethod("GetOutputParameters");

                _subassemblyProxy = Activator.CreateInstance(asmType);
            }
            catch (Exception e)
            {
                throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
            }
		}
		
		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument asks for debug information; the output path must be writable
			// beside this assembly.
			CompilerParameters cp = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
            cp.GenerateExecutable = false;
			
			using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
                CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);
				if(cr.Errors.HasErrors)
				{
					// The message lists each compiler message on a line of its own.
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
				}
			}
		}
		#endregion
		
		// Display mode functions
		
		public void Draw()
		{
			// All instances share the one static proxy object; Invoke passes no arguments, so the
			// target method must take none.
			_DrawMethod.Invoke(_subassemblyProxy, null);
		}
		
		
		// Logical name methods
		
		public void GetLogicalNames()
		{
			_GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
		}

		
		// Parameters methods
		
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
