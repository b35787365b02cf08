using System;
using System.Reflection;
using System.Windows.Forms;
using System.IO;

namespace Subassembly
{
	class ELSALIOLaneShoulderLt
	{
		/// <summary>
		/// The single proxy instance that every wrapper method below invokes on; it is static, so
		/// all instances of this class share it.
		/// </summary>
		private static object _subassemblyProxy = null; 
		private static MethodInfo _DrawMethod = null;
		private static MethodInfo _GetLogicalNamesMethod = null;
		private static MethodInfo _GetInputParametersMethod = null;
		private static MethodInfo _GetOutputParametersMethod = null;

		/// <summary>
		/// Runs once, before the class is first used. It rebuilds the proxy DLL beside this
		/// assembly when the DLL is missing or older than the template in the executable's folder,
		/// then binds the proxy's methods. A failure here leaves the type unusable, as a
		/// TypeInitializationException.
		/// </summary>
		static ELSALIOLaneShoulderLt()
		{
			string assemblyDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
			string proxyPath = Path.Combine(assemblyDir, "d0b7bde5821d4345b783f2aad5e55a36_Proxy.dll");

			string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
			string templateLocation = Path.Combine(executableDir, "ProxyDllTemplate.tpl");

			bool needToCompileSubassembly = false;

			if(!File.Exists(proxyPath))
			{
				needToCompileSubassembly = true;
			}				
			else
			{
				if(File.Exists(templateLocation))
				{
					DateTime dllLastWriteTime = File.GetLastWriteTime(proxyPath);
					DateTime templateLastWriteTime = File.GetLastWriteTime(templateLocation);							
					// The DLL is rebuilt only if it was written before the template's last edit;
					// equal timestamps keep it.
					if(dllLastWriteTime < templateLastWriteTime)
						needToCompileSubassembly = true;
				}
				else
				{
					// If the DLL exists but the template is missing, the DLL is loaded as it
					// stands.
				}
			}

			if(needToCompileSubassembly)
			{
				// If neither the DLL nor the template exists, this read throws
				// FileNotFoundException.
				string sourceCodes = File.ReadAllText(templateLocation);
   
   				// The tokens are replaced as plain text, so the template must contain them exactly
   				// as written here.
   				sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "ELSALIOLaneShoulderLt");
   				sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "d0b7bde5821d4345b783f2aad5e55a36");
				sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

				string[] assembliesReferenced = new string[]{ "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };

				// Deleting first means that a failed compile leaves no outdated DLL behind.
				if(File.Exists(proxyPath))
					File.Delete(proxyPath);

				CompileCodes(sourceCodes, assembliesReferenced, proxyPath);
			}

			InitializeMethods(proxyPath);
		}

		private static void InitializeMethods(string dllFile)
		{
			// Any load or reflection failure is passed on with the DLL's path.
			try
			{
				Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
				// Passing true makes a missing type throw instead of returning null.
				Type oType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.ELSALIOLaneShoulderLt", true);
       			_DrawMethod = oType.GetMethod("Draw");
				_GetLogicalNamesMethod = oType.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = oType.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = oType.GetMethod("GetOutputParameters");

				_subassemblyProxy = Activator.CreateInstance(oType);
			}
			catch(Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument requests debug information, and the output is written to disk at
			// outputDLLPath so that LoadFrom can read it afterwards.
			System.CodeDom.Compiler.CompilerParameters compilerParam = new System.CodeDom.Compiler.CompilerParameters(
				assembliesReferenced,
				outputDLLPath,
				true);

			compilerParam.GenerateExecutable = false;

			using(Microsoft.CSharp.CSharpCodeProvider compiler = new Microsoft.CSharp.CSharpCodeProvider())
			{
				System.CodeDom.Compiler.CompilerResults compilerResults = compiler.CompileAssemblyFromSource(compilerParam, sourceCodes);
				if(compilerResults.Errors.HasErrors)
				{
					// Every compiler error and warning is joined into the message, one per line.
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compilerResults.Errors))); 
				}
			}
		}

        /// <summary>
        /// Each wrapper calls its proxy method with no arguments and discards any return value.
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
