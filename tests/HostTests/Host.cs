/*
 * Finds the repository root by walking up from the test assembly to the first folder whose build
 * subfolder holds AcadHost.exe. It then starts that host under mono with redirected input and
 * output. Start writes the whole input script at once and returns the running process. Run then
 * closes input and reads all output until the process exits. CopyBuild gives each test its own
 * folder, so files that one run writes there stay apart from other runs. Every process uses the
 * repository root as its working directory, whichever folder its host comes from.
 */
using System;
using System.Diagnostics;
using System.IO;

namespace HostTests
{
    /// <summary>
    /// Runs the host program as a user does, on a copy of the build/ folder, and returns what it
    /// printed.
    /// </summary>
    internal static class Host
    {
        public static readonly string Root = FindRoot();

        public static string Build { get { return Path.Combine(Root, "build"); } }

        private static string FindRoot()
        {
            string dir = Path.GetDirectoryName(typeof(Host).Assembly.Location);
            // Stops at the first ancestor that qualifies. If none does, GetDirectoryName ends in
            // null and Path.Combine throws.
            while (!File.Exists(Path.Combine(dir, "build", "AcadHost.exe")))
                dir = Path.GetDirectoryName(dir);
            return dir;
        }

        /// <summary>
        /// A fresh copy of the program's output folder, without proxies built by earlier runs.
        /// </summary>
        public static string CopyBuild()
        {
            // A new GUID for each call keeps repeated or parallel tests from sharing a folder.
            string copy = Path.Combine(Path.GetTempPath(), "acadhost-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(copy);
            // Copies only top-level files. Files whose name contains _Proxy.dll are left out, so
            // proxies have to be built again in the copy.
            foreach (string file in Directory.GetFiles(Build))
                if (!Path.GetFileName(file).Contains("_Proxy.dll"))
                    File.Copy(file, Path.Combine(copy, Path.GetFileName(file)));
            return copy;
        }

        public static string Run(string folder, string input, params string[] args)
        {
            using (Process host = Start(folder, input, args))
            {
                // With input closed after the script, the host reaches end of input if it reads
                // past the last line.
                host.StandardInput.Close();
                // Output is read to the end before WaitForExit, so a full pipe cannot hold up the
                // child.
                string output = host.StandardOutput.ReadToEnd();
                host.WaitForExit();
                return output;
            }
        }

        public static Process Start(string folder, string input, params string[] args)
        {
            // Arguments are joined with single spaces, and callers quote any paths themselves.
            ProcessStartInfo start = new ProcessStartInfo("mono", "\"" + Path.Combine(folder, "AcadHost.exe") + "\" " + string.Join(" ", args));
            start.UseShellExecute = false;
            start.RedirectStandardInput = true;
            start.RedirectStandardOutput = true;
            start.WorkingDirectory = Root;
            // Asks mono to match file paths regardless of case and separator style.
            start.EnvironmentVariables["MONO_IOMAP"] = "all";
            Process host = Process.Start(start);
            // Input stays open after this, so callers of Start who read the output themselves
            // decide when the host stops.
            host.StandardInput.Write(input);
            host.StandardInput.Flush();
            return host;
        }
    }
}
