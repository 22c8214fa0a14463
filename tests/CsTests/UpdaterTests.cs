/*
 * Runs the real updater executable against a package served over HTTP on the loopback address.
 * SetUp builds a fresh temporary tree: app holds the installed files and a compiled marker
 * program, pkg the newer files, and www the package and checksum that make-package.sh writes from
 * pkg. It then picks a free port, starts serve.sh on it and waits until the port accepts
 * connections. Each test runs the updater through RunUpdater and inspects app: a good package
 * replaces data but keeps the config and site settings and relaunches the app, while a bad
 * checksum changes nothing. TearDown stops the server and deletes the tree.
 */
using System;
using System.CodeDom.Compiler;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Microsoft.CSharp;
using NUnit.Framework;

namespace TALDEDOR.Tests
{
    // The updater's job end to end: a package built and served by stubs/update-server on 127.0.0.1,
    // TALDEDORUpdater.exe started as Form1.CloseAndMenu.vb's TryStartUpdaterOnClose starts it.
    [TestFixture]
    public class UpdaterTests
    {
        /// <summary>
        /// The test output folder, where TALDEDORUpdater.exe is started from.
        /// </summary>
        private static readonly string Bin = TestContext.CurrentContext.TestDirectory;
        /// <summary>
        /// The stub scripts are found five folders above the test output folder.
        /// </summary>
        private static readonly string Stub = Path.GetFullPath(Path.Combine(Bin, "../../../../../stubs/update-server"));
        private string work, app, www;
        private int port;
        private Process server;

        [SetUp]
        public void SetUp()
        {
            // A new Guid per test keeps each run's tree apart from every other.
            work = Path.Combine(Path.GetTempPath(), "updater-test-" + Guid.NewGuid().ToString("N"));
            app = Path.Combine(work, "app");
            www = Path.Combine(work, "www");
            string pkg = Path.Combine(work, "pkg");
            Directory.CreateDirectory(app);
            Directory.CreateDirectory(pkg);

            // The installed "app" is a marker program that leaves relaunched.txt in its working folder.
            CompilerResults marker = new CSharpCodeProvider().CompileAssemblyFromSource(
                new CompilerParameters { GenerateExecutable = true, OutputAssembly = Path.Combine(app, "TALDEDOR.exe") },
                "class M { static void Main() { System.IO.File.WriteAllText(\"relaunched.txt\", \"x\"); } }");
            // Without the compiled marker there is no relaunch to detect.
            Assert.IsFalse(marker.Errors.HasErrors);
            File.WriteAllText(Path.Combine(app, "data.txt"), "1");
            // The config differs between app and package so the test can show the installed one is
            // kept.
            File.WriteAllText(Path.Combine(app, "TALDEDOR.exe.config"), "old");
            File.WriteAllText(Path.Combine(pkg, "data.txt"), "2");
            File.WriteAllText(Path.Combine(pkg, "TALDEDOR.exe.config"), "new");
            // A site's settings: the package built from a folder that holds them must not bring them back.
            File.WriteAllText(Path.Combine(app, "Koneksi.ini"), "site");
            File.WriteAllText(Path.Combine(pkg, "Koneksi.ini"), "package");
            Assert.IsTrue(Start("bash", Q(Stub + "/make-package.sh") + " " + Q(pkg) + " 2.0.0.0 " + Q(www)).WaitForExit(30000));

            // Port 0 makes the system choose a free port; the listener is stopped so serve.sh can
            // bind it.
            TcpListener free = new TcpListener(IPAddress.Loopback, 0);
            free.Start();
            port = ((IPEndPoint)free.LocalEndpoint).Port;
            free.Stop();
            server = Start("bash", Q(Stub + "/serve.sh") + " " + port + " " + Q(www));
            // Up to 100 tries 100 ms apart, about 10 seconds, before the server counts as not
            // started.
            for (int i = 0; i < 100; i++)
            {
                try { new TcpClient("127.0.0.1", port).Close(); return; }
                catch (SocketException) { Thread.Sleep(100); }
            }
            Assert.Fail("update server did not start");
        }

        [TearDown]
        public void TearDown()
        {
            // The server is killed only if it is still running.
            if (server != null && !server.HasExited) server.Kill();
            Directory.Delete(work, true);
        }

        [Test]
        public void GoodPackageReplacesFilesAndRelaunchesApp()
        {
            Assert.AreEqual(0, RunUpdater());
            Assert.AreEqual("2", File.ReadAllText(Path.Combine(app, "data.txt")));
            Assert.AreEqual("old", File.ReadAllText(Path.Combine(app, "TALDEDOR.exe.config")));
            Assert.AreEqual("site", File.ReadAllText(Path.Combine(app, "Koneksi.ini")));
            // The relaunched marker writes its file later, so it is polled every 100 ms for up to
            // 10 seconds.
            Assert.That(() => File.Exists(Path.Combine(app, "relaunched.txt")), Is.True.After(10000, 100));
        }

        [Test]
        public void WrongHashChangesNothing()
        {
            // The served checksum file is overwritten so it no longer matches the package.
            File.WriteAllText(Path.Combine(www, "sha256.txt"), new string('0', 64) + "  TALDEDOR.zip\n");
            // A refused update ends with a nonzero code, and app keeps its old data and is not
            // relaunched.
            Assert.AreNotEqual(0, RunUpdater());
            Assert.AreEqual("1", File.ReadAllText(Path.Combine(app, "data.txt")));
            Assert.IsFalse(File.Exists(Path.Combine(app, "relaunched.txt")));
        }

        // Waits on a short-lived "main program" as the updater waits on TALDEDOR; returns its exit code.
        private int RunUpdater()
        {
            // A process that exits after one second is passed as --pid, so the updater has a live
            // process to wait for.
            Process main = Start("sleep", "1");
            string url = "http://127.0.0.1:" + port + "/";
            ProcessStartInfo psi = new ProcessStartInfo(Path.Combine(Bin, "TALDEDORUpdater.exe"),
                "--pid " + main.Id + " --app-dir " + Q(app) + " --app-exe " + Q(Path.Combine(app, "TALDEDOR.exe")) +
                " --zip-url " + Q(url + "TALDEDOR.zip") + " --sha256-url " + Q(url + "sha256.txt") + " --target-version \"2.0.0.0\"");
            psi.UseShellExecute = false;
            // No display: the updater's error box cannot open, so a refused update ends the process
            // (its trace is discarded) instead of waiting for a click.
            psi.EnvironmentVariables.Remove("DISPLAY");
            // Standard error is read asynchronously into an empty handler, which drains the pipe
            // so a long trace cannot block the updater.
            psi.RedirectStandardError = true;
            Process updater = Process.Start(psi);
            updater.ErrorDataReceived += delegate { };
            updater.BeginErrorReadLine();
            // After 60 seconds the updater is killed so a hung run fails instead of blocking the
            // suite.
            if (!updater.WaitForExit(60000)) { updater.Kill(); Assert.Fail("updater did not finish"); }
            // By the time the updater finishes, the process it waited on must have exited.
            Assert.IsTrue(main.HasExited);
            return updater.ExitCode;
        }

        private static Process Start(string file, string args)
        {
            // Programs are started directly, without the shell, so the file name is run as given.
            return Process.Start(new ProcessStartInfo(file, args) { UseShellExecute = false });
        }

        private static string Q(string s)
        {
            // Quotes keep a path containing spaces as one argument.
            return "\"" + s + "\"";
        }
    }
}
