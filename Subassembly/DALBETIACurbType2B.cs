using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.CSharp;
using System.CodeDom.Compiler;

namespace Subassembly
{
	class DALBETIACurbType2B
	{
		private static object _subassemblyProxy = null;
		private static MethodInfo _DrawMethod = null;
		private static MethodInfo _GetLogicalNamesMethod = null;
		private static MethodInfo _GetInputParametersMethod = null;
		private static MethodInfo _GetOutputParametersMethod = null;

		static DALBETIACurbType2B()
		{
			string assemblyPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
			string proxyDllPath = System.IO.Path.Combine(assemblyPath, "41bd28e7327d48df827ad5ee53011724_Proxy.dll");
			//Check if template code is changed
			string exePath = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
			string templatePath = System.IO.Path.Combine(exePath, "ProxyDllTemplate.tpl");
			bool isChanged = false;
			
			//If output file not exists or the template file time is newer than the output file time, then re-generate the code
			if (!System.IO.File.Exists(proxyDllPath))
			{
				//The proxy DLL file is missing
				isChanged = true;
			}
			else if (System.IO.File.Exists(templatePath))
			{
				//check if file time is newer
				DateTime dllTime = System.IO.File.GetLastWriteTime(proxyDllPath);
				DateTime templateTime = System.IO.File.GetLastWriteTime(templatePath);
				//The template file is newer
				if (dllTime < templateTime)
				{
					isChanged = true;
				}
			}
			else
			{
				//The template doesn't exist, use the existing proxy dll
			}

			// Regeneration happens only when the DLL is missing or older than the template; a
			// missing template with an existing DLL leaves isChanged false.
			if (isChanged)
			{
				// If the DLL is missing and the template is also missing, this throws and the
				// static constructor fails, making the type unusable for the whole process.
				string templateCode = System.IO.File.ReadAllText(templatePath);
	
				//Replace className and Xaml data
				string sourceCodes = templateCode.Replace("%SubassemblyClassName_Proxy%", "DALBETIACurbType2B");
				sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "41bd28e7327d48df827ad5ee53011724");
				sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

				//Set the references assemblies
				string winformsDLL = "System.Windows.Forms.dll";
				string microsoftCSharpDLL = "Microsoft.CSharp.dll";
				string systemDLL = "System.dll";
				string[] assemblies = { winformsDLL, microsoftCSharpDLL, systemDLL};
				
				//Delete the existing proxy DLL
				if (System.IO.File.Exists(proxyDllPath))
				{
					// The old DLL is deleted before compiling, so a compile failure leaves no
					// proxy behind and the next start tries to rebuild it.
					System.IO.File.Delete(proxyDllPath);
				}
				//Compile the code to generate a proxy DLL
				CompileCodes(sourceCodes, assemblies, proxyDllPath);
			}
			InitializeMethods(proxyDllPath);
		}

		//Initialize the methods of compiled dll
		private static void InitializeMethods(string dllFile)
		{
			// Any load or reflection failure is passed on with the DLL's path, so the type
			// initializer fails here with its cause.
			try
			{
				Assembly assembly = Assembly.LoadFrom(dllFile);
				// The type name passed here must match the namespace and the substituted class
				// name that the template produces.
				Type proxyType = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.DALBETIACurbType2B", true);
				
				_DrawMethod = proxyType.GetMethod("Draw");
				_GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
				_subassemblyProxy = Activator.CreateInstance(proxyType);
			}
			catch (Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		//Compile the string
		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The true argument asks for debug information in the assembly written to
			// outputDLLPath.
			CompilerParameters compilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			compilerParameters.GenerateExecutable = false;
			using (CSharpCodeProvider provider = new CSharpCodeProvider())
			{
				//Compile
				CompilerResults results = provider.CompileAssemblyFromSource(compilerParameters, sourceCodes);
				if (results.Errors.HasErrors)
				{
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
				}
			}
		}

		public void Draw()
		{
			// All forwarding calls share one static proxy instance and pass no arguments, so the
			// template's methods must take no parameters.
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
