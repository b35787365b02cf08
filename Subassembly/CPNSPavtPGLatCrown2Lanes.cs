/*
 * Keeps a compiled proxy library next to the running assembly and forwards calls to it by
 * reflection. On first use, the static constructor decides whether to rebuild that library from a
 * template in the executable's folder. It then loads the library, looks up four methods by name
 * and creates one proxy instance. All of this is static state, so every instance of this class
 * forwards to the same proxy object.
 */
namespace Subassembly
{
	using System;
	using System.Linq;
	using System.Reflection;
	using System.Resources;

	internal class CPNSPavtPGLatCrown2Lanes
	{
		/// <summary>
		/// Created once by InitializeMethods and used as the target of every forwarded call.
		/// </summary>
		private static object _subassemblyProxy;
		/// <summary>
		/// GetMethod returns null when the proxy type has no public method of that name.
		/// </summary>
		private static MethodInfo _DrawMethod;
		private static MethodInfo _GetLogicalNamesMethod;
		private static MethodInfo _GetInputParametersMethod;
		private static MethodInfo _GetOutputParametersMethod;

		static CPNSPavtPGLatCrown2Lanes()
		{
			_subassemblyProxy = null;
			_DrawMethod = null;
			_GetLogicalNamesMethod = null;
			_GetInputParametersMethod = null;
			_GetOutputParametersMethod = null;

            string executingDllDirectory = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
            string proxyDll = System.IO.Path.Combine(executingDllDirectory, "4727cb732ff247b9b21b20a88b7e1f5f_Proxy.dll");
            string executableDir = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
            string proxyDllTemplate = System.IO.Path.Combine(executableDir, "ProxyDllTemplate.tpl");
            bool generateProxyDll = false;
            // Three cases: no proxy means rebuild; a proxy older than the template (for example
            // written yesterday, template edited today) means rebuild; a proxy with no template
            // present is used as it stands.
            if (!System.IO.File.Exists(proxyDll))
            {
                generateProxyDll = true;
            }
            else if (System.IO.File.Exists(proxyDllTemplate))
            {
                DateTime proxyDllModifiedTime = System.IO.File.GetLastWriteTime(proxyDll);
                DateTime proxyDllTemplateModifiedTime = System.IO.File.GetLastWriteTime(proxyDllTemplate);
                if (proxyDllModifiedTime < proxyDllTemplateModifiedTime)
                {
                    generateProxyDll = true;
                }
            }
            else
            {
            }

            if (generateProxyDll)
            {
                string classCodes = System.IO.File.ReadAllText(proxyDllTemplate);
                // Replace swaps every occurrence of each placeholder, so the template may use one
                // several times.
                classCodes = classCodes.Replace("%SubassemblyClassName_Proxy%", "CPNSPavtPGLatCrown2Lanes");
                classCodes = classCodes.Replace("%XamlFileName_Proxy%", "4727cb732ff247b9b21b20a88b7e1f5f");
                classCodes = classCodes.Replace("%Version_Proxy%", "10.5.604.0");
                string[] assembliesReferenced = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
                // The old proxy is removed before compiling, so a failed compile leaves no
                // outdated library at that path.
                if (System.IO.File.Exists(proxyDll)) System.IO.File.Delete(proxyDll);
                CompileCodes(classCodes, assembliesReferenced, proxyDll);
            }

			// This runs whether or not a rebuild happened. If it throws, the runtime reports a
			// TypeInitializationException on first use of the class.
			InitializeMethods(proxyDll);
		}

		/// <summary>
		/// Any load, lookup or construction failure is passed on with the library's path, so the
		/// type initializer fails with its cause.
		/// </summary>
		private static void InitializeMethods(string dllFile)
		{
			try
			{
				Assembly dllAssemblyCompiled = System.Reflection.Assembly.LoadFrom(dllFile);
				// The second argument makes GetType throw when the class is absent, and the catch
				// passes that on.
				Type subassemblyProxyType = dllAssemblyCompiled.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSPavtPGLatCrown2Lanes", true);
				_DrawMethod = subassemblyProxyType.GetMethod("Draw");
				_GetLogicalNamesMethod = subassemblyProxyType.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = subassemblyProxyType.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = subassemblyProxyType.GetMethod("GetOutputParameters");
				_subassemblyProxy = Activator.CreateInstance(subassemblyProxyType);
			}
			catch (Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument asks for debug information, and GenerateExecutable set to false
			// makes the output a library.
			System.CodeDom.Compiler.CompilerParameters objCompilerParameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
			objCompilerParameters.GenerateExecutable = false;
			Microsoft.CSharp.CSharpCodeProvider objCSharpCodeProvider = new Microsoft.CSharp.CSharpCodeProvider();
			try
			{
				System.CodeDom.Compiler.CompilerResults compilerResults = objCSharpCodeProvider.CompileAssemblyFromSource(objCompilerParameters, sourceCodes);
				if (compilerResults.Errors.HasErrors)
				{
					// Each compiler error's text goes on its own line, appended right after the
					// fixed message.
					throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compilerResults.Errors)));
				}
			}
			finally
			{
				// The provider is disposed on both success and failure paths.
				if (objCSharpCodeProvider != null) objCSharpCodeProvider.Dispose();
			}
		}

		public void Draw()
		{
			 // The call passes no arguments and discards any return value. An exception from the
			 // proxy arrives wrapped in a TargetInvocationException.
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
			 // Forwards to the shared proxy, the same way as the other three methods.
			 _GetInputParametersMethod.Invoke(_subassemblyProxy, null);
		}
	}
}
