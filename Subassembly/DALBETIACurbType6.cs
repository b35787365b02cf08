/*
 * Builds, loads and forwards calls to a proxy library compiled at run time. On first use of the
 * class, the static constructor finds the proxy library beside the executing assembly, recompiles
 * it from a template with CodeDOM if it is missing or older than the template, and then caches
 * reflection handles to four methods and one proxy instance. The public methods all invoke the
 * same static instance, so every wrapper object shares it.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using System.CodeDom.Compiler;
using Microsoft.Win32;
using Microsoft.CSharp;

namespace Subassembly
{
	internal class DALBETIACurbType6
	{
		/// <summary>
		/// The one proxy instance shared by every wrapper, created last in InitializeMethods.
		/// </summary>
		private static object _subassemblyProxy;
		private static MethodInfo _DrawMethod;
		private static MethodInfo _GetLogicalNamesMethod;
		private static MethodInfo _GetInputParametersMethod;
		private static MethodInfo _GetOutputParametersMethod;
		static DALBETIACurbType6()
		{
			_subassemblyProxy = null;
			_DrawMethod = null;
			_GetLogicalNamesMethod = null;
			_GetInputParametersMethod = null;
			_GetOutputParametersMethod = null;
			
			// The library sits beside this assembly, but the template is looked up beside the host
			// executable, and the two folders can differ.
			string proxyFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
			string subassemblyProxyDLLPath = Path.Combine(proxyFolder, "d0a87045b5574cbdb96a6ad975f60edd" + "_Proxy.dll");
			string appFolder = Path.GetDirectoryName(Application.ExecutablePath);
			string proxyDllTemplatePath = Path.Combine(appFolder, "ProxyDllTemplate.tpl");

			bool needsCompilation = false;
			if (File.Exists(subassemblyProxyDLLPath))
			{
			    if (File.Exists(proxyDllTemplatePath))
			    {
					DateTime proxyTime = File.GetLastWriteTime(subassemblyProxyDLLPath);
				    DateTime templateTime = File.GetLastWriteTime(proxyDllTemplatePath);
				    // A template saved after the library was built marks the library stale, so it
				    // is rebuilt.
				    if (proxyTime < templateTime)
					    needsCompilation = true;
				}
			    else
			    {
				    // With a library present but no template, the library is loaded as it stands.
			    }
			}
			else
			{
				// A missing library always forces compilation, and if the template is also
				// missing, ReadAllText throws FileNotFoundException.
				needsCompilation = true;
			}

			if (needsCompilation)
			{
                string sourceCodes = File.ReadAllText(proxyDllTemplatePath);
                // Each Replace swaps every occurrence of its placeholder token in the template
                // text.
                sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "DALBETIACurbType6");
                sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "d0a87045b5574cbdb96a6ad975f60edd");
                sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
				string[] assembliesReferenced = { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
				if (File.Exists(subassemblyProxyDLLPath))
					File.Delete(subassemblyProxyDLLPath);
				CompileCodes(sourceCodes, assembliesReferenced, subassemblyProxyDLLPath);
			}

			InitializeMethods(subassemblyProxyDLLPath);
		}

		private static void InitializeMethods(String dllFile)
		{
			// Any load or lookup failure is passed on with the library's path.
			try
			{
				Assembly assemblyProxy = Assembly.LoadFrom(dllFile);
				// Passing true makes a missing type throw instead of returning null, so it reaches
				// the catch.
				Type t = assemblyProxy.GetType("Autodesk.SubassemblyComposer.CivilRuntime.DALBETIACurbType6", true /*throwOnError*/);
				// GetMethod by name alone throws AmbiguousMatchException if the proxy declares
				// overloads of that name.
				_DrawMethod = t.GetMethod("Draw");
				_GetLogicalNamesMethod = t.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = t.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = t.GetMethod("GetOutputParameters");
				_subassemblyProxy = Activator.CreateInstance(t);
			}
			catch (Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// Last argument true asks for debug information in the library written to
			// outputDLLPath.
			CompilerParameters compilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			compilerParameters.GenerateExecutable = false;
			using (CSharpCodeProvider csProvider = new CSharpCodeProvider())
			{
				CompilerResults results = csProvider.CompileAssemblyFromSource(compilerParameters, sourceCodes);

				if (results.Errors.HasErrors) {
					// The message joins the text of every compiler error, one per line.
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
				}
			}
		}
		
		public void Draw()
		{
			// A method the proxy does not have leaves its MethodInfo null, and the call throws.
			_DrawMethod.Invoke(_subassemblyProxy, null);
		}
		public void GetLogicalNames()
		{
			// Any value the proxy method returns is discarded.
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
