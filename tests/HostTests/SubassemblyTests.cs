/*
 * Places each subassembly class from Subassembly.dll at the host's command line and checks the
 * proxy assembly each placement uses. It checks the proxy's id, the four calls made through it in
 * order, and the file it leaves in the build copy. It also checks when that file is reused,
 * rebuilt, or fails to load. PlaceAll types every class name in one host run and splits the output
 * at each prompt, so each answer belongs to one class. Each test works on its own copy of the
 * build folder, because the tests delete the template or overwrite proxies there.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using Xunit;

namespace HostTests
{
    public class SubassemblyTests
    {
        /// <summary>
        /// Every placement is expected to print its proxy calls in this order.
        /// </summary>
        private static readonly string[] Calls = { "GetLogicalNames", "GetInputParameters", "GetOutputParameters", "Draw" };

        [Fact]
        public void EachClassPlacedAtTheCommandLineRunsItsOwnProxy()
        {
            string[] classes = Classes();
            // The number of Draw-bearing classes found is pinned at 51.
            Assert.Equal(51, classes.Length);
            string folder = Host.CopyBuild();

            string[] answers = PlaceAll(folder, classes);

            var ids = classes.Select((proxy, i) =>
            {
                string[] lines = answers[i].Split(new[] { '\n' }, StringSplitOptions.RemoveEmptyEntries);
                // The first line yields the proxy id, 32 lowercase hex digits, and every later
                // line must repeat that id in the Calls order.
                Match first = Regex.Match(lines[0], "^GetLogicalNames " + proxy + " ([0-9a-f]{32}) 10.5.604.0$");
                Assert.True(first.Success, proxy + ": " + answers[i]);
                string id = first.Groups[1].Value;
                Assert.Equal(Calls.Select(c => c + " " + proxy + " " + id + " 10.5.604.0"), lines);
                // The proxy file is named after its id.
                Assert.True(File.Exists(Path.Combine(folder, id + "_Proxy.dll")), id);
                return id;
            }).ToList();
            // No two classes share a proxy id.
            Assert.Equal(ids.Count, ids.Distinct().Count());

            // Without the template, each proxy already built is loaded as it stands.
            File.Delete(Path.Combine(folder, "ProxyDllTemplate.tpl"));
            // Loading from the existing proxy files must print the same answers, ids included.
            Assert.Equal(answers, PlaceAll(folder, classes));
        }

        [Fact]
        public void AProxyThatFailsToLoadFailsThePlacementWithItsCause()
        {
            string[] classes = Classes();
            string folder = Host.CopyBuild();
            // The first run builds the proxies, and each is then emptied so that the next run
            // cannot load it.
            PlaceAll(folder, classes);
            foreach (string proxy in Directory.GetFiles(folder, "*_Proxy.dll"))
                File.WriteAllText(proxy, "");

            string[] answers = PlaceAll(folder, classes);

            Assert.All(answers, answer =>
            {
                // The failure must name the folder as an ApplicationException rather than surface
                // later as a null dereference.
                Assert.Contains("System.ApplicationException: Failed to load the proxy from " + folder, answer);
                Assert.DoesNotContain("NullReferenceException", answer);
            });
        }

        private static string[] Classes()
        {
            // Loaded from the shared build folder, not the copy. A type counts only if it is in
            // the Subassembly namespace and has a public Draw method.
            return Assembly.LoadFrom(Path.Combine(Host.Build, "Subassembly.dll")).GetTypes()
                .Where(t => t.Namespace == "Subassembly" && t.GetMethod("Draw") != null).Select(t => t.Name).ToArray();
        }

        /// <summary>
        /// Places each class once in one run of the host and returns what each placement printed.
        /// </summary>
        private static string[] PlaceAll(string folder, string[] classes)
        {
            // One line per class, prefixed with its namespace, then QUIT, with the subassembly and
            // TorlaRix assemblies passed as arguments.
            string output = Host.Run(folder, string.Concat(classes.Select(c => "Subassembly." + c + "\n")) + "QUIT\n",
                "\"" + Path.Combine(folder, "Subassembly.dll") + "\"", "\"" + Path.Combine(folder, "TorlaRix.dll") + "\"");

            // Splitting at each prompt and skipping the text before the first one gives one piece
            // per typed line. For 3 classes that makes 4 pieces, the last belonging to QUIT.
            string[] answers = output.Split(new[] { "Command: " }, StringSplitOptions.None).Skip(1).ToArray();
            Assert.Equal(classes.Length + 1, answers.Length);
            // QUIT's piece is dropped.
            return answers.Take(classes.Length).ToArray();
        }

        // The rebuild rule the classes share: a proxy older than the template is rebuilt, any
        // other proxy is reused as it stands.
        [Theory]
        [InlineData(2000, 2001, true)]
        [InlineData(2001, 2000, false)]
        public void ProxyIsRebuiltOnlyWhenTheTemplateIsNewer(int proxyYear, int templateYear, bool rebuilt)
        {
            string folder = Host.CopyBuild();
            string subassembly = "\"" + Path.Combine(folder, "Subassembly.dll") + "\"";
            // The proxy file this test expects CDNMStandardDitch to build.
            string proxy = Path.Combine(folder, "28a1af36bb664289b4b1644d108f9eda_Proxy.dll");
            // The first run builds the proxy, whose write time the next two lines then backdate.
            Host.Run(folder, "Subassembly.CDNMStandardDitch\nQUIT\n", subassembly);
            File.SetLastWriteTime(proxy, new DateTime(proxyYear, 1, 1));
            File.SetLastWriteTime(Path.Combine(folder, "ProxyDllTemplate.tpl"), new DateTime(templateYear, 1, 1));

            string output = Host.Run(folder, "Subassembly.CDNMStandardDitch\nQUIT\n", subassembly);

            Assert.Contains("Draw CDNMStandardDitch 28a1af36bb664289b4b1644d108f9eda 10.5.604.0", output);
            // A rewritten proxy gets the current time, so a year after 2001 means it was rebuilt.
            // With (2000, 2001) the proxy is older than the template and is rebuilt; with (2001,
            // 2000) it is kept.
            Assert.Equal(rebuilt, File.GetLastWriteTime(proxy).Year > 2001);
        }
    }
}
