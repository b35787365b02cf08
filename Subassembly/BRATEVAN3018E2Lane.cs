/*
 * Builds a proxy library on demand from a text template beside the running application, loads it,
 * and forwards calls to it. The static constructor decides whether to recompile, fills the
 * template placeholders, compiles, and then resolves four methods and one proxy instance by
 * reflection. All instances share these static fields, so each public method only invokes the
 * matching resolved method on the single proxy object.
 */
using System;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;
using Microsoft.CSharp;

namespace Subassembly
{
	internal class BRATEVAN3018E2Lane
	{
		/// <summary>
		/// Set once by InitializeMethods when the type is first used, and shared by every instance.
		/// </summary>
		private static object _subassemblyProxy = null;
		private static MethodInfo _DrawMethod = null;
		private static MethodInfo _GetLogicalNamesMethod = null;
		private static MethodInfo _GetInputParametersMethod = null;
		private static MethodInfo _GetOutputParametersMethod = null;

		static BRATEVAN3018E2Lane()
		{
			string assemblyFolder = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
			string proxyDll = Path.Combine(assemblyFolder, "36ae3eebe7924722a97b2516ef540563_Proxy.dll");
			string appFolder = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath);
			string templateFile = Path.Combine(appFolder, "ProxyDllTemplate.tpl");

			bool rebuild = false;
			if (!File.Exists(proxyDll))
			{
				rebuild = true;
			}
			else
			{
				// Rebuild only when a template exists and was written after the library, so an
				// up-to-date library, or one with no template, is reused as is.
				if (File.Exists(templateFile) && File.GetLastWriteTime(proxyDll) < File.GetLastWriteTime(templateFile))
					rebuild = true;
			}

			if (rebuild)
			{
				// This is also reached when the library is missing and no template exists;
				// ReadAllText then throws, and type initialization fails.
				string template = File.ReadAllText(templateFile);
				string source = template.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3018E2Lane");
				source = source.Replace("%XamlFileName_Proxy%", "36ae3eebe7924722a97b2516ef540563");
				source = source.Replace("%Version_Proxy%", "10.5.604.0");

				string[] references = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };

				// The old library is deleted before compiling, so a failed compile leaves no
				// library and a later start rebuilds it.
				if (File.Exists(proxyDll))
					File.Delete(proxyDll);

				CompileCodes(source, references, proxyDll);
			}

			InitializeMethods(proxyDll);
		}

		private static void InitializeMethods(string dllFile)
		{
			try
			{
				Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
				// Passing true makes a missing type throw, so it is passed on by the catch below
				// like any other load failure.
				Type proxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3018E2Lane", true);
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

		private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument asks for debug information, and setting GenerateExecutable to
			// false makes the output a library at outputDLLPath.
			CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			parameters.GenerateExecutable = false;

			using (CSharpCodeProvider provider = new CSharpCodeProvider())
			{
				CompilerResults results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
				// All compiler errors are joined, one per line, into the exception message.
				if (results.Errors.HasErrors)
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
			}
		}

		public void Draw()
		{
			// No arguments are passed, so this works only while the proxy's Draw takes none.
			// GetMethod returns null for an absent name, and Invoke would then fail.
			_DrawMethod.Invoke(_subassemblyProxy, null);
		}

		//
		//Called by GetLogicalNames in the Subassembly
		//
		public void GetLogicalNames()
		{
			_GetLogicalNamesMethod.Invoke(_subassemblyProxy, null);
		}

		//
		//Called by GetOutputParameters in the Subassembly
		//
		public void GetOutputParameters()
		{
			_GetOutputParametersMethod.Invoke(_subassemblyProxy, null);
		}

		//
		//Called by GetInputParameters in the Subassembly
		//
		public void GetInputParameters()
		{
			_GetInputParametersMethod.Invoke(_subassemblyProxy, null);
		}

		/// <summary>
		/// Instances hold no state of their own. The first construction runs the static
		/// constructor, which may compile the proxy.
		/// </summary>
		public BRATEVAN3018E2Lane()
		{
		}
	}
}
