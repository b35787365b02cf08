/*
 * Builds a helper library from a text template, loads it by reflection, and forwards four calls to
 * it. The static constructor runs once, before any member is used. It rebuilds the library when it
 * is missing or older than the template, then caches four method handles and one proxy instance in
 * static fields. Every wrapper object shares those fields, so all of them drive the same proxy. If
 * initialization throws, the type cannot be used for the rest of the process.
 */
using System;

namespace Subassembly
{
	internal class CPNSSH3018E6LayersSERt
	{
		/// <summary>
		/// The single proxy object that every wrapper instance forwards to; it stays null until
		/// InitializeMethods succeeds.
		/// </summary>
		private static object _subassemblyProxy;
		private static System.Reflection.MethodInfo _DrawMethod;
		private static System.Reflection.MethodInfo _GetLogicalNamesMethod;
		private static System.Reflection.MethodInfo _GetInputParametersMethod;
		private static System.Reflection.MethodInfo _GetOutputParametersMethod;

		static CPNSSH3018E6LayersSERt()
		{
			_subassemblyProxy = null;
			_DrawMethod = null;
			_GetLogicalNamesMethod = null;
			_GetInputParametersMethod = null;
			_GetOutputParametersMethod = null;

			// The library is written beside this assembly, while the template is read from beside
			// the host executable, so the two folders can differ.
			string assemblyFolder = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
			string proxyDLLFile = System.IO.Path.Combine(assemblyFolder, "48b17bafa959416c8aeb9124c325d667" + "_Proxy.dll");
			string proxyDLLTemplateFolder = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
			string proxyDLLTemplate = System.IO.Path.Combine(proxyDLLTemplateFolder, "ProxyDllTemplate.tpl");
			bool needToRebuild = false;

			if (!System.IO.File.Exists(proxyDLLFile))
				needToRebuild = true;
			else
			{
				if (System.IO.File.Exists(proxyDLLTemplate))
				{
					System.DateTime proxyDLLModifiedTime = System.IO.File.GetLastWriteTime(proxyDLLFile);
					System.DateTime proxyDLLTemplateModifiedTime = System.IO.File.GetLastWriteTime(proxyDLLTemplate);
					// Only a strictly newer template forces a rebuild; equal timestamps keep the
					// existing library.
					if (proxyDLLModifiedTime < proxyDLLTemplateModifiedTime)
						needToRebuild = true;
				}
				else
				{
					// If the library exists but the template is missing, the existing library is
					// loaded as it stands.
				}
			}

			if (needToRebuild)
			{
				// If the library and the template are both missing, this read throws and the type
				// fails to initialize.
				string sourceCodes = System.IO.File.ReadAllText(proxyDLLTemplate);
				sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "CPNSSH3018E6LayersSERt");
				sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "48b17bafa959416c8aeb9124c325d667");
				sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
				string[] assembliesReferenced = new[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };

				// The outdated library is removed first, so a failed compile leaves no file and
				// the next start tries the rebuild again.
				if (System.IO.File.Exists(proxyDLLFile))
					System.IO.File.Delete(proxyDLLFile);

				// compile the source into a DLL
				CompileCodes(sourceCodes, assembliesReferenced, proxyDLLFile);
			}

			// Any load or lookup failure is passed on with the library's path and stops the type
			// from initializing.
			InitializeMethods(proxyDLLFile);
		}

		/// <summary>
		/// GetType with true throws when the class is absent, and that exception is wrapped below.
		/// A missing method makes GetMethod return null, which only fails later when the matching
		/// forwarding call runs.
		/// </summary>
		private static void InitializeMethods(string dllFile)
		{
			try
			{
				// load the proxy DLL
				System.Reflection.Assembly proxyDLL = System.Reflection.Assembly.LoadFrom(dllFile);

				// get the proxy class
				System.Type proxyType = proxyDLL.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSSH3018E6LayersSERt", true); // namespace.classname

				// get the proxy methods
				_DrawMethod = proxyType.GetMethod("Draw");
				_GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");
				_subassemblyProxy = Activator.CreateInstance(proxyType);
			}
			catch (System.Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		/// <summary>
		/// The third constructor argument keeps debug information. Compiler errors are joined one
		/// per line into the exception message.
		/// </summary>
		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			System.CodeDom.Compiler.CompilerParameters cp = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
			cp.GenerateExecutable = false;

			using (var provider = new Microsoft.CSharp.CSharpCodeProvider())
			{
				System.CodeDom.Compiler.CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);
				if (cr.Errors.HasErrors)
				{
					throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
				}
			}
		}

		/// <summary>
		/// Passes no arguments and ignores whatever the proxy method returns; the other three
		/// forwarding methods work the same way.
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
