/*
 * Updates an installed application from the command line: it waits for a given process to exit,
 * downloads a checksum text and a zip package, checks the package's SHA-256 against that checksum,
 * extracts it to a temp folder, copies the files over the application directory and starts the
 * executable again. Options arrive as "--key value" pairs and are checked before any other step.
 * The steps run in strict order, so files are only replaced after the process is gone and the hash
 * has matched. Any exception stops the remaining steps and is shown in an error message box.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.IO.Compression;
using System.Net;
using System.Security.Cryptography;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace TALDEDORUpdater
{
    internal sealed class Program
    {
        /// <summary>
        /// Upper bound for waiting on the main process, 300000 ms or five minutes, checked every
        /// 200 ms.
        /// </summary>
        private const int WaitTimeoutMs = 300000;

        [STAThread]
        public static void Main(string[] args)
        {
            try
            {
                var options = ParseArguments(args);
                string validationMessage = "";
                if (!ValidateArguments(options, ref validationMessage))
                {
                    throw new ApplicationException(validationMessage);
                }

                // ValidateArguments has already confirmed that pid parses to a positive int, so
                // Parse does not throw here.
                int processId = int.Parse(options["pid"]);
                string appDir = options["app-dir"];
                string appExe = options["app-exe"];
                string zipUrl = options["zip-url"];
                string sha256Url = options["sha256-url"];

                WaitForMainProcessExit(processId);

                // The temp folder is a fixed path reused across runs; the package file and the
                // extract folder are each cleared before they are written.
                string tempRoot = Path.Combine(Path.GetTempPath(), "TALDEDOR_UPDATER");
                string packagePath = Path.Combine(tempRoot, "package.zip");
                string extractedDir = Path.Combine(tempRoot, "extract");

                Directory.CreateDirectory(tempRoot);

                // The checksum is fetched before the package, so a missing or malformed checksum
                // aborts the update before the large download.
                string expectedSha256 = DownloadExpectedSha256(sha256Url);
                DownloadFile(zipUrl, packagePath);

                string actualSha256 = ComputeFileSha256(packagePath);
                if (!string.Equals(expectedSha256, actualSha256, StringComparison.OrdinalIgnoreCase))
                {
                    throw new ApplicationException("Checksum update tidak cocok.");
                }

                ExtractPackage(packagePath, extractedDir);
                CopyDirectory(extractedDir, appDir);
                RelaunchApplication(appExe, appDir);
            }
            catch (Exception ex)
            {
                // The exception is not rethrown, so the process ends normally; files already
                // copied by a failed run stay in the application directory.
                MessageBox.Show(ex.Message, "TALDEDOR Updater", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Pairs each "--name" with the argument after it, with case-insensitive keys. For example
        /// ["--pid","42","x","--app-dir"] yields pid=42: "x" is skipped and the trailing
        /// "--app-dir" has no value and is dropped. On duplicate keys the last value wins.
        /// </summary>
        private static Dictionary<string, string> ParseArguments(string[] args)
        {
            var options = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < args.Length; i++)
            {
                string current = args[i];
                if (!current.StartsWith("--", StringComparison.Ordinal))
                {
                    continue;
                }

                if (i + 1 >= args.Length)
                {
                    break;
                }

                string key = current.Substring(2);
                string value = args[i + 1];
                options[key] = value;
                i++;
            }

            return options;
        }

        /// <summary>
        /// Reports only the first missing or blank key, in the order of the required list, then
        /// requires pid to be a positive integer.
        /// </summary>
        private static bool ValidateArguments(Dictionary<string, string> options, ref string validationMessage)
        {
            string[] required = new string[] { "pid", "app-dir", "app-exe", "zip-url", "sha256-url" };
            foreach (string key in required)
            {
                if (!options.ContainsKey(key) || string.IsNullOrWhiteSpace(options[key]))
                {
                    validationMessage = "Argumen updater tidak lengkap: " + key;
                    return false;
                }
            }

            int pid;
            if (!int.TryParse(options["pid"], out pid) || pid <= 0)
            {
                validationMessage = "Nilai pid tidak valid.";
                return false;
            }

            return true;
        }

        /// <summary>
        /// Process.GetProcessById throws ArgumentException when no process has that id, which the
        /// catch below treats as already exited. The timeout throws ApplicationException, which is
        /// not caught here and reaches Main.
        /// </summary>
        private static void WaitForMainProcessExit(int processId)
        {
            try
            {
                using (Process process = Process.GetProcessById(processId))
                {
                    if (process.HasExited)
                    {
                        return;
                    }

                    // Mono cannot wait on a process it did not start (WaitForExit returns false at once), so poll.
                    Stopwatch waited = Stopwatch.StartNew();
                    while (!process.HasExited && waited.ElapsedMilliseconds < WaitTimeoutMs)
                    {
                        System.Threading.Thread.Sleep(200);
                    }

                    if (!process.HasExited)
                    {
                        throw new ApplicationException("Aplikasi utama belum tertutup. Update dibatalkan.");
                    }
                }
            }
            catch (ArgumentException)
            {
                // Proses sudah tertutup.
            }
        }

        /// <summary>
        /// Returns the first 64-digit hex run found on any line, lowercased, so both a bare hash
        /// and a "hash  filename" line are accepted. The word boundaries reject runs longer than 64
        /// hex digits.
        /// </summary>
        private static string DownloadExpectedSha256(string url)
        {
            using (WebClient client = new WebClient())
            {
                string content = client.DownloadString(url);
                string[] lines = content.Split(new char[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);

                foreach (string line in lines)
                {
                    Match match = Regex.Match(line, "\\b[a-fA-F0-9]{64}\\b");
                    if (match.Success)
                    {
                        return match.Value.ToLowerInvariant();
                    }
                }
            }

            throw new ApplicationException("Checksum SHA-256 tidak valid.");
        }

        private static string ComputeFileSha256(string filePath)
        {
            using (FileStream stream = File.OpenRead(filePath))
            using (SHA256 sha256 = SHA256.Create())
            {
                byte[] hash = sha256.ComputeHash(stream);
                // BitConverter gives "AB-CD-..." form; removing dashes and lowercasing yields 64
                // characters comparable to the expected value.
                return BitConverter.ToString(hash).Replace("-", "").ToLowerInvariant();
            }
        }

        private static void DownloadFile(string url, string destinationFile)
        {
            // Removes a package left by an earlier run before downloading a new one.
            if (File.Exists(destinationFile))
            {
                File.Delete(destinationFile);
            }

            using (WebClient client = new WebClient())
            {
                client.DownloadFile(url, destinationFile);
            }
        }

        private static void ExtractPackage(string zipPath, string extractDir)
        {
            // ZipFile.ExtractToDirectory fails if a file it writes already exists, so the old
            // extraction is removed first.
            if (Directory.Exists(extractDir))
            {
                Directory.Delete(extractDir, true);
            }

            Directory.CreateDirectory(extractDir);
            ZipFile.ExtractToDirectory(zipPath, extractDir);
        }

        private static void CopyDirectory(string sourceDir, string targetDir)
        {
            Directory.CreateDirectory(targetDir);

            // Rebuilds the folder tree first so folders that hold no files still appear in the
            // target.
            foreach (string directory in Directory.GetDirectories(sourceDir, "*", SearchOption.AllDirectories))
            {
                Directory.CreateDirectory(directory.Replace(sourceDir, targetDir));
            }

            foreach (string file in Directory.GetFiles(sourceDir, "*.*", SearchOption.AllDirectories))
            {
                // Example: source "C:\t\extract" and file "C:\t\extract\bin\a.dll" give
                // "bin\a.dll", which is checked against the skip rules and then joined to the
                // target.
                string relativePath = file.Substring(sourceDir.Length).TrimStart(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
                if (ShouldSkipCopy(relativePath))
                {
                    continue;
                }

                string targetFile = Path.Combine(targetDir, relativePath);
                string targetFolder = Path.GetDirectoryName(targetFile);
                if (!string.IsNullOrWhiteSpace(targetFolder))
                {
                    Directory.CreateDirectory(targetFolder);
                }

                // Overwrites existing files; target files absent from the package are left
                // untouched.
                File.Copy(file, targetFile, true);
            }
        }

        /// <summary>
        /// The two config names match only at the top level of the package, the logs rule only for
        /// a top-level logs folder, while any file ending in ".log" is skipped at every depth.
        /// </summary>
        private static bool ShouldSkipCopy(string relativePath)
        {
            if (relativePath.Equals("TALDEDOR.exe.config", StringComparison.OrdinalIgnoreCase))
            {
                return true;
            }

            if (relativePath.Equals("TALDEDORUpdater.exe.config", StringComparison.OrdinalIgnoreCase))
            {
                return true;
            }

            if (relativePath.StartsWith("logs" + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) ||
                relativePath.StartsWith("logs/", StringComparison.OrdinalIgnoreCase))
            {
                return true;
            }

            if (relativePath.EndsWith(".log", StringComparison.OrdinalIgnoreCase))
            {
                return true;
            }

            return false;
        }

        private static void RelaunchApplication(string appExe, string appDir)
        {
            // The new process is started through the shell and not waited on, so the updater exits
            // right after launching it.
            ProcessStartInfo startInfo = new ProcessStartInfo(appExe);
            startInfo.WorkingDirectory = appDir;
            startInfo.UseShellExecute = true;
            Process.Start(startInfo);
        }
    }
}
