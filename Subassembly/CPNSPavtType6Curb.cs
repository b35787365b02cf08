using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace Subassembly
{
  internal class CPNSPavtType6Curb
  {
    private static object _subassemblyProxy = null;

    private static MethodInfo _DrawMethod = null;

    private static MethodInfo _GetLogicalNamesMethod = null;

    private static MethodInfo _GetInputParametersMethod = null;

    private static MethodInfo _GetOutputParametersMethod = null;

    static CPNSPavtType6Curb()
    {
      string dllDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
      string dllFile = Path.Combine(dllDir, "04308c8607be468493b0cd76835a0ef6_Proxy.dll");

      // The template is looked up beside the host executable, while the library lives beside this
      // assembly; the two folders can differ.
      string proxyTemplateFile = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "ProxyDllTemplate.tpl");

      // Rebuilds when the library is missing, or when the template exists and was written after
      // the library. An existing library is loaded as is when no template sits beside the host
      // executable, since there is nothing to rebuild from.
      if (File.Exists(dllFile) == false || (File.Exists(proxyTemplateFile) && File.GetLastWriteTime(dllFile) < File.GetLastWriteTime(proxyTemplateFile)))
      {
        string proxyClassTemplate = File.ReadAllText(proxyTemplateFile);

        proxyClassTemplate = proxyClassTemplate.Replace("%SubassemblyClassName_Proxy%", "CPNSPavtType6Curb");
        proxyClassTemplate = proxyClassTemplate.Replace("%XamlFileName_Proxy%", "04308c8607be468493b0cd76835a0ef6");
        proxyClassTemplate = proxyClassTemplate.Replace("%Version_Proxy%", "10.5.604.0");

        const string System_Windows_Forms_DLL = "System.Windows.Forms.dll";
        const string Microsoft_CSharp_DLL = "Microsoft.CSharp.dll";
        const string System_DLL = "System.dll";
        string[] assembliesReferenced = { System_Windows_Forms_DLL, Microsoft_CSharp_DLL, System_DLL };

        // The old library is deleted first so a stale copy is never loaded if compilation writes
        // nothing.
        if (File.Exists(dllFile))
          File.Delete(dllFile);
        CompileCodes(proxyClassTemplate, assembliesReferenced, dllFile);
      }

      InitializeMethods(dllFile);
    }

    private static void InitializeMethods(string dllFile)
    {
      // Any load or lookup failure is passed on with the library's path, so the type initializer
      // fails with its cause.
      try
      {
        Assembly assembly = Assembly.LoadFrom(dllFile);
        Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSPavtType6Curb", true);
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
      // The true argument asks for debug information in the assembly written to outputDLLPath.
      System.CodeDom.Compiler.CompilerParameters compilerParameters =
          new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
      compilerParameters.GenerateExecutable = false;

      using (Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider())
      {
        System.CodeDom.Compiler.CompilerResults results = provider.CompileAssemblyFromSource(compilerParameters, sourceCodes);
        // The message lists each compiler error on a line of its own.
        if (results.Errors.HasErrors)
          throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
      }
    }

    /// <summary>
    /// Relies on the static constructor having set _DrawMethod; null here means the library has no
    /// Draw method.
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
