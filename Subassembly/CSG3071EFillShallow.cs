namespace Subassembly
{
	using System;
	using System.Windows.Forms;
	using System.IO;
	using System.Reflection;
	using System.CodeDom.Compiler;

	class CSG3071EFillShallow
	{
		/// <summary>
		/// Static constructor that creates the proxy instance for this subassembly.
		/// </summary>

		static CSG3071EFillShallow()
		{
			// A proxy assembly is generated on demand for a specific subassembly.
			_subassemblyProxy = null;
			_DrawMethod = null;
			_GetLogicalNamesMethod = null;
			_GetInputParametersMethod = null;
			_GetOutputParametersMethod = null;

		string codeBaseDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
		string dllFile = Path.Combine(codeBaseDir, @"821fcb6676924d31a4215a27846df866_Proxy.dll");
		string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
		string codesTemplateFile = Path.Combine(executableDir, @"ProxyDllTemplate.tpl");
		bool generateDLL = false;

		if (!File.Exists(dllFile))
		{
			// Proxy DLL doesn't exist, we shoud generate
			generateDLL = true;
		}
		else
		{
			// Check existing proxy DLL's timestamp. If it's older than the template file, re-generate a new one.
			if (File.Exists(codesTemplateFile))
			{
				// Local write times are compared, so a template saved at the same instant as the
				// DLL does not trigger a rebuild.
				DateTime dllLastWrite = File.GetLastWriteTime(dllFile);
				DateTime templateLastWrite = File.GetLastWriteTime(codesTemplateFile);
				if (dllLastWrite < templateLastWrite)
				{
					generateDLL = true;
				}
			}
			else
			{
				// An existing DLL with no template beside the host is loaded as it stands.
			}
		}

		if (generateDLL)
		{
				// Read source codes from template.
				string codestemplate = File.ReadAllText(codesTemplateFile);
				
				// Replace & to generate codes
				string codes = codestemplate.Replace("%SubassemblyClassName_Proxy%", "CSG3071EFillShallow");
				// These placeholders must match the template text exactly, or they pass through
				// unreplaced into the compiled source.
				codes = codes.Replace("%XamlFileName_Proxy%", "821fcb6676924d31a4215a27846df866");
				codes = codes.Replace("%Version_Proxy%", "10.5.604.0");

				// The referenced assemblies
				string[] assemblies = new string[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
				
				// Delete existing file. If not, compiler may complain
				if (File.Exists( dllFile))
				{
					File.Delete(dllFile);
}
				// Compile source codes into a proxy .Net assembly
				CompileCodes(codes, assemblies, dllFile);
			}
			
			// Runs even when compilation was skipped, so an up-to-date DLL from an earlier run, or
			// one with no template, is loaded as is.
			InitializeMethods(dllFile);
		}
		
		/// <summary>
		/// Initialize all methods that exposed by proxy object
		/// </summary>
		static void InitializeMethods(string dllFile)
		{
			// Any load or lookup failure is passed on with the DLL's path, so the type initializer
			// fails with its cause.
			try
			{
				// Load the proxy assembly
				Assembly proxyAssembly = Assembly.LoadFrom(dllFile);
				// Activate an instance of subassembly proxy
				Type subassemblyProxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CSG3071EFillShallow", true);
				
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

		/// <summary>
		/// Compile source codes into an assembly
		/// </summary>
		static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
		{
			// The third argument asks for debug information in the assembly written to
			// outputDLLPath.
			CompilerParameters parameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
			parameters.GenerateExecutable = false;
			using (Microsoft.CSharp.CSharpCodeProvider csharpProvider = new Microsoft.CSharp.CSharpCodeProvider())
			{

				CompilerResults results = csharpProvider.CompileAssemblyFromSource(parameters, sourceCodes);
				if (results.Errors.HasErrors)
				{
					// Errors propagate out of the static constructor, so the class fails as a
					// TypeInitializationException and stays unusable for the rest of the process.
					throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
				}
			}
		}

		/// <summary>
		/// Each call forwards with no arguments to the same proxy instance that every caller
		/// shares.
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
	
		private static object _subassemblyProxy;
		private static MethodInfo _DrawMethod;
		private static MethodInfo _GetLogicalNamesMethod;
		private static MethodInfo _GetInputParametersMethod;
		private static MethodInfo _GetOutputParametersMethod;
	}
}
