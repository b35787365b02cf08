/*
 * Compiles a proxy assembly from a template when needed, loads it, and forwards four parameterless
 * calls to it by reflection. The static constructor first decides whether the proxy DLL must be
 * rebuilt, then loads the proxy type and caches its methods and one instance. Each public method
 * invokes the matching cached method on that instance and discards any return value. All state is
 * static and is set up in the type initializer, so a failure there makes every later use of the
 * class throw TypeInitializationException.
 */
namespace Subassembly
{
using System;
using System.IO;
using System.CodeDom.Compiler;
using System.Reflection;
using Microsoft.CSharp;
using System.Windows.Forms;

internal class BRATEVAN3019E2Lane3Layers
{
  /// <summary>
  /// Shared by every instance of this class and created only after all four method lookups succeed.
  /// </summary>
  private static Object _subassemblyProxy  = null;
  private static MethodInfo _DrawMethod = null;
  private static MethodInfo _GetLogicalNamesMethod = null;
  private static MethodInfo _GetInputParametersMethod = null;
  private static MethodInfo _GetOutputParametersMethod = null;
  
  static BRATEVAN3019E2Lane3Layers()
  {
    // The DLL is kept beside this assembly, but the template is looked up beside the host
    // executable, and these two directories can differ.
    string strAssemblyDir = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
    string strProxyDLLFile = Path.Combine(strAssemblyDir, "bb0398bb01634b13b6b3d6a88168a7f9_Proxy.dll"); // the proxy dll

    string strProxyTemplateFile = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "ProxyDllTemplate.tpl"); // proxy template file

    //Check if dll needs to be regenerated
    Boolean regenerateDll = false;
    if (!File.Exists(strProxyDLLFile)) // proxy dll not existing yet
      regenerateDll = true;
    else
    {
      if (File.Exists(strProxyTemplateFile)) //proxy template existing, use it to generate the proxy dll
      {
        //check if the template file is modified later than the dll
        System.DateTime assemblyWriteTime = File.GetLastWriteTime(strProxyDLLFile);
        System.DateTime templateWriteTime = File.GetLastWriteTime(strProxyTemplateFile);
        // Strictly newer only: a DLL written at 09:00 with a template written at 10:00 is rebuilt,
        // and equal timestamps keep the DLL.
        if (assemblyWriteTime < templateWriteTime)
          regenerateDll = true;
      }
      else //use existing proxy dll as proxy template is not existing
        regenerateDll = false;
    }

    if (regenerateDll == true)
    {
      String strProxyCodes = File.ReadAllText(strProxyTemplateFile);
      // The substituted class name must match the type name that InitializeMethods looks up.
      strProxyCodes = strProxyCodes.Replace("%SubassemblyClassName_Proxy%", "BRATEVAN3019E2Lane3Layers");
      strProxyCodes = strProxyCodes.Replace("%XamlFileName_Proxy%", "bb0398bb01634b13b6b3d6a88168a7f9");
      strProxyCodes = strProxyCodes.Replace("%Version_Proxy%", "10.5.604.0");

      String[] strAssembliesReferenced = new String[] { "System.Windows.Forms.dll", "Microsoft.CSharp.dll", "System.dll" };
      // The old DLL is deleted first so the compiler can write to the same path.
      if (File.Exists(strProxyDLLFile))
        File.Delete(strProxyDLLFile);// delete the existing proxy dll
      CompileCodes(strProxyCodes, strAssembliesReferenced, strProxyDLLFile);      
    }
    // This runs whether or not a compile happened, loading whichever DLL is now on disk.
    InitializeMethods(strProxyDLLFile);
  }

  private static void InitializeMethods(String dllFile)
  {
    // Any load or lookup failure is passed on with the DLL's path, so the type initializer fails
    // with its cause.
    try
    {
      Assembly assembly = Assembly.LoadFrom(dllFile);
      Type type = assembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.BRATEVAN3019E2Lane3Layers", true);
      _DrawMethod = type.GetMethod("Draw");
      _GetLogicalNamesMethod = type.GetMethod("GetLogicalNames");
      _GetInputParametersMethod = type.GetMethod("GetInputParameters");
      _GetOutputParametersMethod = type.GetMethod("GetOutputParameters");
      _subassemblyProxy = Activator.CreateInstance(type);
    }
    catch(Exception e)
    {
      throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
    }  
  }
  
  private static void CompileCodes(String sourceCodes, String[] assembliesReferenced, String outputDLLPath)
  {
    // The third argument turns on debug information for the compiled DLL.
    CompilerParameters compilerParams = new CompilerParameters(assembliesReferenced, outputDLLPath, true);
    compilerParams.GenerateExecutable = false;
    using (CSharpCodeProvider csProvider = new CSharpCodeProvider())//C# compilier
    {
      CompilerResults results = csProvider.CompileAssemblyFromSource(compilerParams, sourceCodes);
      if (results.Errors.HasErrors)
      {
          // The message lists every entry in the compiler's output, warnings included, one per
          // line.
          throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
      }
    }
  }
  
  public void Draw()
  {
    // Parameterless call with a null argument list; any exception thrown inside the proxy arrives
    // wrapped in TargetInvocationException.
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
