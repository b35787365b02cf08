using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using System.CodeDom.Compiler;
using Microsoft.CSharp;


namespace Subassembly
{
	internal class BDH3041E4LaneTypeBCBarrier
	{
		static object _subassemblyProxy = null;
		static MethodInfo _DrawMethod = null;
		static MethodInfo _GetLogicalNamesMethod = null;
		static MethodInfo _GetInputParametersMethod = null;
		static MethodInfo _GetOutputParametersMethod = null;

		/// <summary>
		/// Runs once per AppDomain, so the proxy is built and loaded only on first use of this
		/// class. Any exception thrown here makes every later use of the type fail with
		/// TypeInitializationException.
		/// </summary>
		static BDH3041E4LaneTypeBCBarrier()
		{
			// Get the current assembly directory
			string currentDllDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);

			//Generate the proxy file of the subassembly definition class
			string proxyDllFileName = Path.Combine(currentDllDir, "d0b700bd9d0a407eb14bccdfd70c5cb3_Proxy.dll");

			// The template is looked for beside the host executable, not beside this plug-in,
			// while the proxy dll is written beside this plug-in.
			string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
			string templateFile = Path.Combine(executableDir, "ProxyDllTemplate.tpl");

			bool needToCompile = false;
			if (!File.Exists(proxyDllFileName))
			{
				// If no proxy dll, need to compile the proxy dll file
				needToCompile = true;
			}
			else if (File.Exists(templateFile))
			{
				// Compare the modifies time of the template file and the proxy dll
				// If the template is latest, should generate the new proxy dll file.
				DateTime dllWriteTime	   = File.GetLastWriteTime(proxyDllFileName);
				DateTime templateWriteTime = File.GetLastWriteTime(templateFile);
				// Rebuilds only when the template is strictly newer than the existing proxy; equal
				// times keep the old dll.
				if (dllWriteTime < templateWriteTime)
					needToCompile = true;
			}
			else
			{
				// Do not compile if the template is not exist, load the existing proxy dll
			}
			
			//Compile proxy dll file is needed
			if (needToCompile)
			{
				string sourceCodes = File.ReadAllText(templateFile);
				sourceCodes = sourceCodes.Replace("%SubassemblyClassName_Proxy%", "BDH3041E4LaneTypeBCBarrier");
				sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "d0b700bd9d0a407eb14bccdfd70c5cb3");
				sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");
				string[] assembliesReferenced = new String[] {"System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll"};
				// Deleting first means a failed compile leaves no stale proxy behind.
				if (File.Exists(proxyDllFileName))
					File.Delete(proxyDllFileName);

				// A compile error throws out of the static constructor.
				CompileCodes(sourceCodes, assembliesReferenced, proxyDllFileName);
			}

			InitializeMethods(proxyDllFileName);
		}

		static void InitializeMethods(string dllFile)
		{
			try
			{
				// After LoadFrom the dll stays loaded for the rest of the process.
				Assembly subassemblyDll = Assembly.LoadFrom(dllFile); 
				// The second argument makes GetType throw instead of returning null, so a missing
				// class is caught and passed on below.
				Type subassemblyClass = subassemblyDll.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BDH3041E4LaneTypeBCBarrier", true);

				_DrawMethod = subassemblyClass.GetMethod("Draw");
				_GetLogicalNamesMethod = subassemblyClass.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = subassemblyClass.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = subassemblyClass.GetMethod("GetOutputParameters");

				_subassemblyProxy = Activator.CreateInstance(subassemblyClass);
			}
			catch (Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
			}
		}

		static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument asks for debug information.
			CompilerParameters cp = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			cp.GenerateExecutable = false;

			using (CSharpCodeProvider provider = new CSharpCodeProvider())
			{
				CompilerResults cr = provider.CompileAssemblyFromSource(cp, sourceCodes);
				if (cr.Errors.HasErrors)
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(cr.Errors)));
			}
		}

		/// <summary>
		/// A method the proxy does not have leaves its field null, and its call throws
		/// NullReferenceException.
		/// </summary>
		public void Draw()                 { _DrawMethod.Invoke(_subassemblyProxy, null);  }
		public void GetLogicalNames()      { _GetLogicalNamesMethod.Invoke(_subassemblyProxy, null); }
		public void GetOutputParameters()  { _GetOutputParametersMethod.Invoke(_subassemblyProxy, null); }
		public void GetInputParameters()   { _GetInputParametersMethod.Invoke(_subassemblyProxy, null);}
	}
}
