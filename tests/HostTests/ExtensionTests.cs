using System.IO;
using Xunit;

namespace HostTests
{
    public class ExtensionTests
    {
        [Fact]
        public void ReportAppLoadsAsAnExtensionApplication()
        {
            string output = Host.Run(Host.Build, "QUIT\n", "\"" + Path.Combine(Host.Build, "TorlaRix.dll") + "\"");

            Assert.Equal("Command: ", output);
        }
    }
}
