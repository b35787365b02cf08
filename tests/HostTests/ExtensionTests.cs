/*
 * Runs the host program as a separate process to check two things: that an extension assembly
 * loads cleanly, and that a registered command runs when typed in lower case. The host's standard
 * output is the only evidence, showing a bare prompt for the first test and the dialog's
 * missing-library alert for the second.
 */
using System.Diagnostics;
using System.IO;
using System.Text;
using Xunit;

namespace HostTests
{
    public class ExtensionTests
    {
        [Fact]
        public void ReportAppLoadsAsAnExtensionApplication()
        {
            string output = Host.Run(Host.Build, "QUIT\n", "\"" + Path.Combine(Host.Build, "TorlaRix.dll") + "\"");

            // Only the prompt appears, so loading printed nothing.
            Assert.Equal("Command: ", output);
        }

        [Fact]
        public void RegisteredCommandRunsByItsNameInAnyCase()
        {
            // Without its library the command's dialog writes its alert, which shows that it ran.
            string folder = Host.CopyBuild();
            File.Delete(Path.Combine(folder, "ContentManager.xml"));
            using (Process host = Host.Start(folder, "c3dcontentmanager\n", "\"" + Path.Combine(folder, "ContentManager.dll") + "\""))
            {
                StringBuilder output = new StringBuilder();
                // Reads one character at a time until the alert text appears or the stream ends.
                for (int c; !output.ToString().Contains("Stored Next to") && (c = host.StandardOutput.Read()) >= 0; )
                    output.Append((char)c);
                // The host is killed rather than waited for, since its input never sends QUIT.
                host.Kill();

                Assert.StartsWith("Command: An Error has Occurd: \nMake Sure That The 'ContenrManager.xml' File", output.ToString());
            }
        }
    }
}
