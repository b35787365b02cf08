/*
 * Builds a proxy DLL from a text template when needed, then loads it and forwards four calls to it
 * by reflection. The static constructor decides whether to rebuild by comparing file times. It
 * then hands the DLL path to InitializeMethods, which caches one proxy instance and four
 * MethodInfo handles in static fields. The public instance methods only invoke those cached
 * handles, so every instance of this class shares the same proxy object.
 */
using System;
using Microsoft.Win32;

namespace Subassembly
{
	internal class BRATEVAN3018E3LanePGLRightSE
	{
		// This uses lazy initialization to avoid compiling
		// the decorated source unless necessary.
		static object _subassemblyProxy = null;
		/// <summary>
		/// Each handle is null until InitializeMethods runs, and stays null if GetMethod finds no
		/// public method of that name on the proxy type.
		/// </summary>
		static System.Reflection.MethodInfo _DrawMethod = null;
		static System.Reflection.MethodInfo _GetLogicalNamesMethod = null;
		static System.Reflection.MethodInfo _GetInputParametersMethod = null;
		static System.Reflection.MethodInfo _GetOutputParametersMethod = null;
		/// <summary>
		/// Runs once, before the first use of the class, so the compile and load happen at most
		/// once per application domain.
		/// </summary>
		static BRATEVAN3018E3LanePGLRightSE()
		{
			bool compileDll = false;
			string assemblyDir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
			string outputDLLPath = System.IO.Path.Combine(assemblyDir, "fbd6da4c7a8f4cb8a3efcd40c5dd8334_Proxy.dll");
			
            string exePath= System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string tplPath = System.IO.Path.Combine(exePath, "ProxyDllTemplate.tpl");
            
            // A rebuild happens only when the DLL is missing, or when both files exist and the
            // template is newer. For example, a DLL written at 10:00 and a template written at
            // 11:00 gives a rebuild, while a missing template keeps the existing DLL.
            if (System.IO.File.Exists(outputDLLPath))
            {
				if (System.IO.File.Exists(tplPath))
				{
					System.DateTime outputDLLDateTime = System.IO.File.GetLastWriteTime(outputDLLPath);
					System.DateTime tplDateTime = System.IO.File.GetLastWriteTime(tplPath);
				
					if (outputDLLDateTime < tplDateTime)
					{
						compileDll = true;
					}
				}
            }
            else
            {
				compileDll = true;
            }
			if (compileDll)
            {
				//Assuming the Proxydll template resides in the same directory as the executable
				string compiledProxyDLLSource = System.IO.File.ReadAllText(tplPath);
				// Replace substitutes every occurrence of each token; a token absent from the
				// template leaves the source unchanged.
				string proxyDLLSource = compiledProxyDLLSource.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3018E3LanePGLRightSE");
				proxyDLLSource = proxyDLLSource.Replace("%XamlFileName_Proxy%", "fbd6da4c7a8f4cb8a3efcd40c5dd8334");
				proxyDLLSource = proxyDLLSource.Replace("%Version_Proxy%", "10.5.604.0");
				
				string windowsFormDLL = "System.Windows.Forms.dll";
				string csharpDLL = "Microsoft.CSharp.dll";
				string systemDLL = "System.dll";
				string[] referenceAssemblies = new string[3] { windowsFormDLL, csharpDLL, systemDLL};
				
				// Deleting first means a failed compile leaves no older DLL at this path, so the
				// next run sees it missing and compiles again.
				if (System.IO.File.Exists(outputDLLPath))
				{
					System.IO.File.Delete(outputDLLPath);
				}
				
				CompileCodes(proxyDLLSource, referenceAssemblies, outputDLLPath);
            }
            
			// Runs whether or not a compile happened, so the DLL at outputDLLPath is loaded in
			// both cases.
			InitializeMethods(outputDLLPath);
		}
		
		private static void InitializeMethods(string dllFile)
		{
			try 
			{
				System.Reflection.Assembly subassemblyProxyAssembly = System.Reflection.Assembly.LoadFrom(dllFile);
				// Passing true makes a missing type throw, which is then passed on by the catch
				// below.
				Type subassemblyProxyType = subassemblyProxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3018E3LanePGLRightSE", true);
				_DrawMethod = subassemblyProxyType.GetMethod("Draw");
				_GetLogicalNamesMethod = subassemblyProxyType.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = subassemblyProxyType.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = subassemblyProxyType.GetMethod("GetOutputParameters");
				// Any load or reflection failure is passed on with the DLL's path, so the type
				// initializer fails here with its cause.
				_subassemblyProxy =  System.Activator.CreateInstance(subassemblyProxyType);
			}
			catch (Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}
		
		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument asks for debug information, and GenerateExecutable set to false
			// makes the output a library rather than an executable.
			System.CodeDom.Compiler.CompilerParameters cmpParams = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
			cmpParams.GenerateExecutable = false;
			
			using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
            {
            	System.CodeDom.Compiler.CompilerResults results = provider.CompileAssemblyFromSource(cmpParams, sourceCodes);
            	if (results.Errors.HasErrors == true)
            	{
            		// The message joins every compiler error with line breaks, and this exception
            		// ends the type initializer.
            		throw new System.ApplicationException("Failed to compile assembly from source!" +string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
            	}
            }
		}
		
		/// <summary>
		/// Calls the proxy's Draw with no arguments on the shared instance; like the other
		/// wrappers, it discards any return value.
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
