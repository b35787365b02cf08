/*
 * Builds a proxy DLL at runtime from a C# template and forwards calls to it through reflection.
 * The static constructor compiles the template into a DLL beside the executing assembly when that
 * DLL is missing or older than the template, then loads it. The proxy instance and four method
 * handles live in static fields shared by every instance. Each public method makes a parameterless
 * call on the proxy and drops any result, so a compile or load failure surfaces as a type
 * initialization error on first use.
 */
using System;
using System.IO;
using System.Reflection;
using System.Linq;
using System.Windows.Forms;
using Microsoft.CSharp;
using System.CodeDom.Compiler;


namespace Subassembly
{
	internal class CCBG3074EFill21DtTest
    {
        static object _subassemblyProxy = null;
		static MethodInfo _DrawMethod = null;
		static MethodInfo _GetLogicalNamesMethod = null;
		static MethodInfo _GetInputParametersMethod = null;
		static MethodInfo _GetOutputParametersMethod = null;

        static CCBG3074EFill21DtTest()
        {
			// Get the directories of both current executing .dll file and the location of acad.exe
			string currentExecutingDllDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
			string proxyDllFile = Path.Combine(currentExecutingDllDir, "a6261a4e82bf4b3e89eb057f1a048525_Proxy.dll");

			string acadExeDir = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath); 
			string proxyDllTemplate = Path.Combine(acadExeDir, "ProxyDllTemplate.tpl"); 

			// Rebuild when the DLL is absent, or when the template was written later than the DLL,
			// e.g. a DLL stamped 09:00 against a template stamped 10:00.
			bool needUpdate = false;
			if (!File.Exists(proxyDllFile))
			{
				needUpdate = true;
			}
			else if (File.Exists(proxyDllTemplate))
			{
			    var lastWriteDateTime_Dll = System.IO.File.GetLastWriteTime(proxyDllFile);
			    var lastWriteDateTime_Template = System.IO.File.GetLastWriteTime(proxyDllTemplate);
			    if (lastWriteDateTime_Dll < lastWriteDateTime_Template)
				    needUpdate = true;
			}
			else
			{
				// Proxy DLL exists and Proxy DLL template doesn't exist, so the existing DLL is loaded as it stands
			}


			if (needUpdate)
			{
				string proxyDllTemplate_Content = System.IO.File.ReadAllText(proxyDllTemplate);

				// The class name put in here must match the type name that InitializeMethods asks
				// for, or loading fails.
				string sourceCodes = proxyDllTemplate_Content.Replace("%SubassemblyClassName_Proxy%", "CCBG3074EFill21DtTest");
				sourceCodes = sourceCodes.Replace("%XamlFileName_Proxy%", "a6261a4e82bf4b3e89eb057f1a048525");
				sourceCodes = sourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

				string systemWindowFormDll = "System.Windows.Forms.dll";
				string microsoftCsharpDll = "Microsoft.CSharp.dll";
				string systemDll = "System.dll";

				string[] assembliesReferenced = new string[] { systemWindowFormDll, microsoftCsharpDll, systemDll};

                // The stale DLL is removed before the compiler writes its output to the same path.
                if (File.Exists(proxyDllFile))
                    File.Delete(proxyDllFile);

				CompileCodes(sourceCodes, assembliesReferenced, proxyDllFile);
			}

			InitializeMethods(proxyDllFile);
		}

        private static void InitializeMethods(string dllFile)
        {
			try
			{
				Assembly proxyDLL = Assembly.LoadFrom(dllFile);
				// Passing true makes a missing type throw here, and the catch below passes it on
				// with the DLL's path.
				Type proxyType = proxyDLL.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CCBG3074EFill21DtTest", true);
				// GetMethod returns null for a name the proxy lacks, which only fails later at
				// Invoke.
				_DrawMethod = proxyType.GetMethod("Draw");
				_GetLogicalNamesMethod = proxyType.GetMethod("GetLogicalNames");
				_GetInputParametersMethod = proxyType.GetMethod("GetInputParameters");
				_GetOutputParametersMethod = proxyType.GetMethod("GetOutputParameters");

				_subassemblyProxy = Activator.CreateInstance(proxyType);
			}
			catch(Exception e)
			{
				throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
 			}
		}

		static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
        {
			// The third argument asks for debug information, and GenerateExecutable false makes
			// the output a DLL.
			CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			parameters.GenerateExecutable = false;

			using (CSharpCodeProvider codeProvider = new CSharpCodeProvider())
			{
				CompilerResults results = codeProvider.CompileAssemblyFromSource(parameters, sourceCodes);

				if (results.Errors.HasErrors)
				{
					// Each compiler error is listed on its own line, directly after the fixed
					// message text.
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
				}
			}
        }


        public void Draw()
		{
			// Passing null arguments requires the proxy method to take no parameters.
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
