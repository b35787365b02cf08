using System;
using System.IO;
using System.Windows.Forms;
using System.Reflection;

namespace Subassembly
{
   /// <summary>
   /// entire class is the substitute of subassembly runtime class - CPNSSH3018E4LayersCurbedSERt, 
   /// At design-time, it dynamically compiles a proxy dll file and loads it as a SideBySide dll in memory
   /// Build-in static constructor 
   ///     1. Create a proxy dll file if there is not
   ///     2. Load the proxy dll file, fetch all methods and store into delegates.
   /// </summary>
   internal class CPNSSH3018E4LayersCurbedSERt
   {
      #region Delegate interface

      private static object _subassemblyProxy;
      private static MethodInfo _DrawMethod;
      private static MethodInfo _GetLogicalNamesMethod;
      private static MethodInfo _GetInputParametersMethod;
      private static MethodInfo _GetOutputParametersMethod;

      #endregion

      /// <summary>
      /// Static constructor.
      /// </summary>
      static CPNSSH3018E4LayersCurbedSERt()
      {
         _subassemblyProxy = null;
         _DrawMethod = null;
         _GetLogicalNamesMethod = null;
         _GetInputParametersMethod = null;
         _GetOutputParametersMethod = null;

         //Subassembly folder - get output proxy DLL 
         string strFolderPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);
         // The proxy DLL is written beside this assembly, while the template is read from the
         // application's folder; the two folders can differ.
         string strProxyDllFile = System.IO.Path.Combine(strFolderPath, "19fb0573a370454fba8802168453570e" + "_Proxy.dll");

         //Proxy template file that will be used to generate source codes
         string strFolderTemplatePath = Path.GetDirectoryName(Application.ExecutablePath);
         string strTemplateFile = Path.Combine(strFolderTemplatePath, "ProxyDllTemplate.tpl");

         bool bCreateProxy = false;
         if (!File.Exists(strProxyDllFile))
         {
            bCreateProxy = true;
         }
         else if (File.Exists(strTemplateFile))
         {
            //Compare the last update date time of the proxy file with the template file.
            DateTime proxyLastUpdatedTime = File.GetLastWriteTime(strProxyDllFile);
            DateTime templateLastUpdatedTime = File.GetLastWriteTime(strTemplateFile);
            // Rebuild only when the template is strictly newer; equal timestamps keep the existing
            // proxy, so a template copied with an older write time is never picked up.
            if (proxyLastUpdatedTime < templateLastUpdatedTime)
               bCreateProxy = true;   //Rebuild the proxy dll by template.
         }
         else
         {
            // A proxy DLL exists but the template is missing: the existing proxy is loaded as it
            // stands.
         }

         //To dynamic compile a new dll for proxy, and load it.
         if (bCreateProxy)
         {
            //Generate source codes from proxy template, replace with 3 parameters
            string strContentSource = File.ReadAllText(strTemplateFile);
            // The class name substituted here must match the type name looked up in
            // InitializeMethods, or GetType throws and loading fails.
            string strContentProxy = strContentSource.Replace("%SubassemblyClassName_Proxy%", "CPNSSH3018E4LayersCurbedSERt");

            strContentProxy = strContentProxy.Replace("%XamlFileName_Proxy%", "19fb0573a370454fba8802168453570e");

            strContentProxy = strContentProxy.Replace("%Version_Proxy%", "10.5.604.0");

            string[] strAsmRef = {
               "System.Windows.Forms.dll",
               "Microsoft.CSharp.dll",
               "System.dll"
            };
            //Delete the old proxy DLL before rebuilding.
            if (File.Exists(strProxyDllFile))
               File.Delete(strProxyDllFile);
            //Dynamic compile.
            CompileCodes(strContentProxy, strAsmRef, strProxyDllFile);
         }

         //Load proxy DLL, get all of functions
         InitializeMethods(strProxyDllFile);
      }


      #region Internal function
      private static void InitializeMethods(string dllFile)
      {
         // Any load or reflection failure is passed on with the DLL's path.
         try
         {
            //Load subassembly proxy dll from file
            Assembly asmProxy = Assembly.LoadFrom(dllFile);

            //Create proxy object from dll
            Type classType = asmProxy.GetType("Autodesk.SubassemblyComposer.CivilRuntime.CPNSSH3018E4LayersCurbedSERt", true);
            _DrawMethod = classType.GetMethod("Draw");
            _GetLogicalNamesMethod = classType.GetMethod("GetLogicalNames");
            _GetInputParametersMethod = classType.GetMethod("GetInputParameters");
            _GetOutputParametersMethod = classType.GetMethod("GetOutputParameters");
            // Created last, so a missing method name leaves a null MethodInfo but still yields an
            // instance.
            _subassemblyProxy = Activator.CreateInstance(classType);
         }
         catch (Exception e)
         {
            throw new ApplicationException("Failed to load the proxy from " + dllFile, e);
         }
      }

      private static void CompileCodes(string sourceCodes, string[] assembliesReferenced, string outputDLLPath)
      {
         // The final true asks for debug information; the output path is where the DLL is
         // written and later loaded from.
         System.CodeDom.Compiler.CompilerParameters parameters = new System.CodeDom.Compiler.CompilerParameters(assembliesReferenced, outputDLLPath, true);
         parameters.GenerateExecutable = false;
         Microsoft.CSharp.CSharpCodeProvider provider = new Microsoft.CSharp.CSharpCodeProvider();
         System.CodeDom.Compiler.CompilerResults results;
         try
         {
            results = provider.CompileAssemblyFromSource(parameters, sourceCodes);
            if (results.Errors.HasErrors)
            {
               // This exception escapes the static constructor, so the type becomes unusable for
               // the rest of the application domain.
               throw new System.ApplicationException("Failed to compile assembly from source!" + string.Join(System.Environment.NewLine, System.Linq.Enumerable.Cast<object>(results.Errors)));
            }
         }
         finally
         {
            // provider is assigned before the try, so this check always passes.
            if (provider != null)
               provider.Dispose();
         }
      }
      #endregion

      #region external function

      /// <summary>
      /// These calls invoke with no arguments and discard any result; a method the proxy does not
      /// have leaves a null MethodInfo, which throws NullReferenceException.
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
      #endregion
   }
}
