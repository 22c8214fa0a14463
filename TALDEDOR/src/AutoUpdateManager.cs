/*
 * Checks a version number published on a server against the running application's ProductVersion
 * and, on request, starts a separate updater executable to carry out the update. CheckForUpdate
 * downloads the version text through TryGetServerVersion and compares it with
 * IsServerVersionNewer, returning the outcome in an UpdateCheckResult whose Message is user-facing
 * text. TryPrepareAndStartUpdater copies the updater (with its .config and .pdb when present) from
 * the application folder into a fixed temp folder, then starts that copy with this process's id,
 * the application paths, the zip and SHA-256 URLs and the target version as quoted arguments. URLs
 * come from appSettings when set, otherwise from the constants below. Both public methods report
 * failure through their return values.
 */
using System;
using System.Configuration;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace TALDEDOR
{
    public static class AutoUpdateManager
    {
        /// <summary>
        /// These defaults apply when the appSettings keys UpdateVersionUrl, UpdateZipUrl and
        /// UpdateZipSha256Url are missing, blank or unreadable.
        /// </summary>
        private const string DefaultVersionUrl = "https://updates.example/apossoftwarefull/Version.txt";
        private const string DefaultZipUrl = "https://updates.example/apossoftwarefull/TALDEDOR.zip";
        private const string DefaultSha256Url = "https://updates.example/apossoftwarefull/sha256.txt";
        private const string UpdaterExeName = "TALDEDORUpdater.exe";
        /// <summary>
        /// The temp folder name is fixed, so each run reuses the same folder and overwrites the
        /// copies from earlier runs.
        /// </summary>
        private const string TempUpdaterFolderName = "TALDEDOR_UPDATER_RUN";

        public class UpdateCheckResult
        {
            public string CurrentVersionText { get; set; }
            public string ServerVersionText { get; set; }
            public bool IsServerReachable { get; set; }
            public bool IsUpdateAvailable { get; set; }
            public string Message { get; set; }
        }

        /// <summary>
        /// Starts from an "unreachable" result, so any failure to read the server version returns
        /// these defaults unchanged.
        /// </summary>
        public static UpdateCheckResult CheckForUpdate()
        {
            UpdateCheckResult result = new UpdateCheckResult();
            result.CurrentVersionText = Application.ProductVersion;
            result.ServerVersionText = "";
            result.IsServerReachable = false;
            result.IsUpdateAvailable = false;
            result.Message = "Versi server tidak dapat dibaca.";

            string serverVersionText = "";

            if (!TryGetServerVersion(ref serverVersionText))
            {
                return result;
            }

            result.IsServerReachable = true;
            result.ServerVersionText = serverVersionText;
            result.IsUpdateAvailable = IsServerVersionNewer(serverVersionText, result.CurrentVersionText);
            result.Message = result.IsUpdateAvailable ? "Update tersedia." : "Versi aplikasi sudah terbaru.";

            return result;
        }

        /// <summary>
        /// The serverVersion argument is passed on as --target-version without being checked here;
        /// errorMessage is cleared first and holds the reason on any false result.
        /// </summary>
        public static bool TryPrepareAndStartUpdater(string serverVersion, ref string errorMessage)
        {
            errorMessage = "";

            try
            {
                string zipUrl = GetAppSettingOrDefault("UpdateZipUrl", DefaultZipUrl);
                string sha256Url = GetAppSettingOrDefault("UpdateZipSha256Url", DefaultSha256Url);
                string originalUpdaterExe = Path.Combine(Application.StartupPath, UpdaterExeName);

                // The updater must sit beside the application executable; without it nothing is
                // copied or started.
                if (!File.Exists(originalUpdaterExe))
                {
                    errorMessage = "Updater tidak ditemukan: " + originalUpdaterExe;
                    return false;
                }

                string tempUpdaterFolder = Path.Combine(Path.GetTempPath(), TempUpdaterFolderName);
                string tempUpdaterExe = Path.Combine(tempUpdaterFolder, UpdaterExeName);

                Directory.CreateDirectory(tempUpdaterFolder);
                // The updater is run from the temp copy, so the file in the application folder is
                // not locked by the running updater. If a copy from an earlier run is still
                // executing, this overwrite throws and the catch turns it into a false result.
                File.Copy(originalUpdaterExe, tempUpdaterExe, true);

                CopyIfExists(originalUpdaterExe + ".config", tempUpdaterExe + ".config");
                CopyIfExists(Path.ChangeExtension(originalUpdaterExe, ".pdb"), Path.ChangeExtension(tempUpdaterExe, ".pdb"));

                // Each path or URL is wrapped in double quotes so values containing spaces stay
                // one argument, e.g. --app-dir "C:\Program Files\App".
                string arguments =
                    "--pid " + Process.GetCurrentProcess().Id.ToString() + " " +
                    "--app-dir " + Quote(Application.StartupPath) + " " +
                    "--app-exe " + Quote(Application.ExecutablePath) + " " +
                    "--zip-url " + Quote(zipUrl) + " " +
                    "--sha256-url " + Quote(sha256Url) + " " +
                    "--target-version " + Quote(serverVersion);

                ProcessStartInfo psi = new ProcessStartInfo();
                psi.FileName = tempUpdaterExe;
                psi.Arguments = arguments;
                psi.WorkingDirectory = tempUpdaterFolder;
                // With UseShellExecute false the executable is started directly, and
                // WorkingDirectory becomes the new process's current directory.
                psi.UseShellExecute = false;
                psi.CreateNoWindow = false;

                // The updater is not waited on: true means only that the process started.
                Process.Start(psi);
                return true;
            }
            catch (Exception ex)
            {
                errorMessage = "Updater gagal dijalankan: " + ex.Message;
                return false;
            }
        }

        /// <summary>
        /// A value that is only whitespace counts as missing. Values are trimmed. A configuration
        /// error thrown while reading is swallowed, and the default is returned.
        /// </summary>
        public static string GetAppSettingOrDefault(string key, string defaultValue)
        {
            try
            {
                string value = ConfigurationManager.AppSettings[key];
                if (!string.IsNullOrWhiteSpace(value))
                {
                    return value.Trim();
                }
            }
            catch
            {
            }

            return defaultValue;
        }

        /// <summary>
        /// Returns true only with a text that Version.TryParse accepts (two to four numeric parts).
        /// Network errors and unusable content give false with serverVersion left empty.
        /// </summary>
        private static bool TryGetServerVersion(ref string serverVersion)
        {
            string versionUrl = GetAppSettingOrDefault("UpdateVersionUrl", DefaultVersionUrl);
            serverVersion = "";

            try
            {
                using (WebClient client = new WebClient())
                {
                    string raw = client.DownloadString(versionUrl);
                    raw = raw == null ? "" : raw.Trim();

                    if (string.IsNullOrWhiteSpace(raw))
                    {
                        return false;
                    }

                    // Line breaks are removed so a file holding just "1.4.2" plus a newline parses
                    // directly.
                    string clean = raw.Replace("\r", "").Replace("\n", "").Trim();
                    Version parsedVersion = null;

                    if (Version.TryParse(clean, out parsedVersion))
                    {
                        serverVersion = clean;
                        return true;
                    }

                    // Fallback for extra text around the number: "Versi: 1.4.2" yields "1.4.2".
                    // The pattern is searched in the raw text, and the first match wins.
                    Match match = Regex.Match(raw, @"\b\d+(?:\.\d+){1,3}\b");
                    if (match.Success)
                    {
                        string found = match.Value.Trim();
                        if (Version.TryParse(found, out parsedVersion))
                        {
                            serverVersion = found;
                            return true;
                        }
                    }
                }
            }
            catch
            {
            }

            return false;
        }

        private static bool IsServerVersionNewer(string serverVersionText, string currentVersionText)
        {
            Version serverVersion = null;
            Version currentVersion = null;

            if (Version.TryParse(serverVersionText, out serverVersion) &&
                Version.TryParse(currentVersionText, out currentVersion))
            {
                return serverVersion.CompareTo(currentVersion) > 0;
            }

            return false;
        }

        /// <summary>
        /// A missing source file is skipped without error. The destination folder is created first
        /// if needed.
        /// </summary>
        private static void CopyIfExists(string sourceFile, string destinationFile)
        {
            if (File.Exists(sourceFile))
            {
                string folder = Path.GetDirectoryName(destinationFile);
                if (!string.IsNullOrWhiteSpace(folder))
                {
                    Directory.CreateDirectory(folder);
                }

                File.Copy(sourceFile, destinationFile, true);
            }
        }

        private static string Quote(string value)
        {
            return "\"" + value + "\"";
        }
    }
}
