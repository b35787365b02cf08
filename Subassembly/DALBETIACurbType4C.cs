/*
 * On first use of the class, makes sure a proxy dll exists next to the running assembly, loads it,
 * and keeps one instance of a fixed proxy type for all calls. The dll is rebuilt when it is
 * missing or older than a template in the application's executable folder. The rebuild fills
 * placeholders in the template text and compiles it in memory. The four public methods only
 * forward, through cached reflection handles, to that single shared instance, so every object of
 * this class drives the same proxy.
 */
using System;
using System.IO;
using System.Reflection;
using Microsoft.CSharp;
using System.CodeDom;
using System.CodeDom.Compiler;
using System.Windows.Forms;

namespace Subassembly
{
  internal class DALBETIACurbType4C
  {
    static DALBETIACurbType4C()
    {
      _subassemblyProxy = null;
      _DrawMethod = null;
      _GetLogicalNamesMethod = null;
      _GetInputParametersMethod = null;
      _GetOutputParametersMethod = null;

      string assemblyPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);

      string dllOutputPath = Path.Combine(assemblyPath, @"d9e5eb3e472d4d039e0ba7221266f319_Proxy.dll");

      string executableDir = Path.GetDirectoryName(Application.ExecutablePath);
      string templatePath = Path.Combine(executableDir, @"ProxyDllTemplate.tpl");

      bool shouldCloneSourceCodeAndCompile = false;

      // Clone the source codes from ProxyDllTemplate.tpl and compile the new set of source
      // codes into a new proxy dll when the template is newer than the proxy dll or the
      // proxy dll does not exist. Otherwise the existing proxy dll is reused.
      if (!File.Exists(dllOutputPath))
      {
        shouldCloneSourceCodeAndCompile = true;
      }
      else
      {
        if (File.Exists(templatePath))
        {
          DateTime dllFileDateTime = File.GetLastWriteTime(dllOutputPath);
          DateTime sourceCodeFileDateTime = File.GetLastWriteTime(templatePath);

          // Strictly older only: a dll written at 10:00 with the template saved at 10:05 is
          // rebuilt, while equal times reuse the dll.
          if (dllFileDateTime < sourceCodeFileDateTime)
            shouldCloneSourceCodeAndCompile = true;
        }
        else
        {
          // No template found: load the existing proxy dll as it stands.
        }
      }

      if (shouldCloneSourceCodeAndCompile == true)
      {
        // If the dll is missing and the template is absent too, this throws, and the type
        // initializer fails.
        string templateSourceCodes = File.ReadAllText(templatePath);
        string clonedSourceCodes = templateSourceCodes.Replace("%SubassemblyClassName_Proxy%", "DALBETIACurbType4C");
        clonedSourceCodes = clonedSourceCodes.Replace("%XamlFileName_Proxy%", "d9e5eb3e472d4d039e0ba7221266f319");
        clonedSourceCodes = clonedSourceCodes.Replace("%Version_Proxy%", "10.5.604.0");

        string sWindowsFormsDll = "System.Windows.Forms.dll";
        string sMicrosoftCSharpDll = "Microsoft.CSharp.dll";
        string sSystemDll = "System.dll";

        string[] ref_assemblies = { sWindowsFormsDll, 
                                          sMicrosoftCSharpDll,
                                          sSystemDll
                                        };

        // With the old dll deleted first, a failed compile leaves no file, so the next start takes
        // the missing-dll branch and tries again.
        if (File.Exists(dllOutputPath)) 
          File.Delete(dllOutputPath);

        CompileCodes(clonedSourceCodes, ref_assemblies, dllOutputPath);
      }

      InitializeMethods(dllOutputPath);
    }

    /// <summary>
    /// Any exception here is passed on with the dll's path, so the type initializer fails with
    /// its cause.
    /// </summary>
    static void InitializeMethods(string dllFile)
    {
      try
      {
        // Load compiled proxy DLL from file
        System.Reflection.Assembly proxyAssembly = System.Reflection.Assembly.LoadFrom(dllFile);

        // Retrieve the subassmebly proxy type
        System.Type subassemblyProxyType = proxyAssembly.GetType("Autodesk.SubassemblyComposer.CivilRuntime.DALBETIACurbType4C", true);

        // GetMethod returns null for a name it does not find, and the matching forwarder would
        // then fail only when called.
        _DrawMethod = subassemblyProxyType.GetMethod("Draw");
        _GetLogicalNamesMethod =  subassemblyProxyType.GetMethod("GetLogicalNames");
        _GetInputParametersMethod = subassemblyProxyType.GetMethod("GetInputParameters");
        _GetOutputParametersMethod = subassemblyProxyType.GetMethod("GetOutputParameters");

        // The proxy type needs a public parameterless constructor for this call to succeed.
        _subassemblyProxy = Activator.CreateInstance(subassemblyProxyType);
      }
      catch (Exception e)
      {
        throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
      }
    }

#region "Dynamic Source Codes Compilation Tools"
    static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
    {
      // Setup the compiler options.
      CompilerParameters compilerParameters = new CompilerParameters(assembliesReferenced, outputDLLPath, true);

      // Output dll only.
      compilerParameters.GenerateExecutable = false;

      // Compile the source codes into the output dll.
      using (CSharpCodeProvider codeProvider = new CSharpCodeProvider())
      {
        CompilerResults compileResults = codeProvider.CompileAssemblyFromSource(compilerParameters, sourceCodes);

        if (compileResults.Errors.HasErrors)
        {
          // Each compiler error is joined on its own line, directly after the fixed message text.
          throw new ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(compileResults.Errors)));
        }
      }
    }
#endregion

#region "Dynamically Compiled Codes Execution"
    public void Draw()
    {
      // The call passes no arguments and discards any result; an exception thrown inside the proxy
      // arrives wrapped in TargetInvocationException.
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
#endregion
    /// <summary>
    /// All handles are static and set only by the type initializer, so they are shared across every
    /// instance of this class.
    /// </summary>
    private static object _subassemblyProxy;
    private static System.Reflection.MethodInfo _DrawMethod;
    private static System.Reflection.MethodInfo _GetLogicalNamesMethod;
    private static System.Reflection.MethodInfo _GetInputParametersMethod;
    private static System.Reflection.MethodInfo _GetOutputParametersMethod;
  }
}
