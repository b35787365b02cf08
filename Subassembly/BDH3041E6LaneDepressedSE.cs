/*
 * Builds a proxy assembly from a text template on first use of the class, compiles it to a DLL
 * beside the running assembly, then forwards four parameterless calls to an object loaded from
 * that DLL. The static constructor decides whether to regenerate, CompileCodes writes the DLL, and
 * InitializeMethods loads it, caching the MethodInfo objects and one proxy instance in static
 * fields. All instances of the class share that single proxy object, so the instance methods work
 * only after the static constructor has finished without throwing.
 */
using System;
using System.IO;
using System.CodeDom.Compiler;
using Microsoft.CSharp;
using System.Reflection;
using System.Windows.Forms;
namespace  Subassembly
{
	class BDH3041E6LaneDepressedSE
	{
		/// <summary>
		/// The one proxy object that every instance invokes against; InitializeMethods sets it
		/// last, after the type and its methods have been looked up.
		/// </summary>
		static object _subassemblyProxy = null;
		static MethodInfo _DrawMethod = null;
		static MethodInfo _GetLogicalNamesMethod = null;
		static MethodInfo _GetInputParametersMethod = null;
		static MethodInfo _GetOutputParametersMethod = null;

		static BDH3041E6LaneDepressedSE()
		{
			string codeDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
			string dllFile = Path.Combine(codeDirectory, "65375004f37e4c80b458a0b06fa2636c_Proxy.dll");
			string templateDirectory = Path.GetDirectoryName(Application.ExecutablePath);
			string templateFile = Path.Combine(templateDirectory, "ProxyDllTemplate.tpl");

			// Regeneration rule: rebuild when the DLL is absent, or when the template was written
			// after it, e.g. a DLL built before the template's last edit is rebuilt.
			bool needToGenerateDll = false;
			if (!File.Exists(dllFile))
			{
				needToGenerateDll = true;
			}
			else if (File.Exists(templateFile))
			{
				DateTime dllLastTime = File.GetLastWriteTime(dllFile);
				DateTime templateLastTime = File.GetLastWriteTime(templateFile);
				if (dllLastTime < templateLastTime)
				{
					needToGenerateDll = true;
				}
			}
			else
			{
				// Without the template nothing can be regenerated, so the existing DLL is loaded
				// as it stands.
			}

			if (needToGenerateDll)
			{
				string proxyAssemblyTemplate = File.ReadAllText(templateFile);
				// The three placeholder tokens in the template are replaced with this class's name
				// and fixed values before compiling.
				string proxyAssemblySource = proxyAssemblyTemplate.Replace("%SubassemblyClassName_Proxy%", "BDH3041E6LaneDepressedSE");
				proxyAssemblySource = proxyAssemblySource.Replace("%XamlFileName_Proxy%", "65375004f37e4c80b458a0b06fa2636c");
				proxyAssemblySource = proxyAssemblySource.Replace("%Version_Proxy%", "10.5.604.0");

				string winFormsDLLPath = "System.Windows.Forms.dll";
				string cSharpDLLPath = "Microsoft.CSharp.dll";
				string systemDLLPath = "System.dll";
				string[] refAssemblies = { winFormsDLLPath, cSharpDLLPath, systemDLLPath };

				// The old DLL is deleted first so the compiler writes a fresh file at the same
				// path.
				if (File.Exists(dllFile))
					File.Delete(dllFile);
				CompileCodes(proxyAssemblySource, refAssemblies, dllFile);
			}

			InitializeMethods(dllFile);
		}

		private static void InitializeMethods(string dllFile)
		{
			// Any load or reflection failure is passed on here with the DLL's path.
			try
			{
				Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
				// Passing true makes GetType throw if the type is absent, which the catch below
				// wraps.
				Type type = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BDH3041E6LaneDepressedSE", true);
				_DrawMethod = type.GetMethod("Draw");
				_GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = type.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
				_subassemblyProxy = Activator.CreateInstance(type);
			}
			catch (Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The final argument asks for debug information in the assembly written to
			// outputDLLPath.
			CompilerParameters param = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			param.GenerateExecutable = false;

			using (CSharpCodeProvider provider = new CSharpCodeProvider())
			{
				CompilerResults results = provider.CompileAssemblyFromSource(param, sourceCodes);
				if (results.Errors.HasErrors)
				{
					// All compiler errors are joined with newlines into the exception message.
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
				}
			}
		}

		/// <summary>
		/// Each forwarder passes no arguments and discards the invoked method's return value; if
		/// GetMethod found no such method, the cached field is null and the call throws.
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
