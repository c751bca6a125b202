// Stand-in for the archiving library's launcher control: extracts one entry of an archive into its
// temp folder and opens it with the system's default program (xdg-open).
namespace ZTVXControls.Tools
{
    using System;
    using System.IO;
    using System.Runtime.InteropServices;
    using ZTVXSuite;

    [Guid("53731A74-AB84-488F-A243-51EFE741D737")]
    public class ZipRunX : Control
    {
        private const int PasswordAttempts = 3;
        private readonly string TempDir = Path.GetTempPath();

        public string ArchiveFile { get; set; }

        private bool Open(string name, string target)
        {
            try
            {
                using (var p = System.Diagnostics.Process.Start(new System.Diagnostics.ProcessStartInfo("xdg-open", "'" + target.Replace("'", "'\\''") + "'") { UseShellExecute = false }))
                {
                    if (!p.WaitForExit(3000) || p.ExitCode == 0)
                    {
                        return true;
                    }
                }
            }
            catch (System.ComponentModel.Win32Exception)
            {
            }
            Events<IZipRunXEvents>()?.OnError(name, "xdg-open " + target, "", (int)ztvErrorCodes.E_EXECFAILED);
            return false;
        }

        public bool Execute(string FileToRun)
        {
            var ev = Events<IZipRunXEvents>();
            string name = FileToRun.Replace('/', '\\').TrimStart('\\');
            ev?.OnActivate();
            try
            {
                string password = null;
                for (int attempt = 0; ; attempt++)
                {
                    ztvErrorCodes code = ztvErrorCodes.E_FILENOTFOUND;
                    string target = null;
                    Reading.Walk(ArchiveFile, entry =>
                    {
                        if (target != null || code != ztvErrorCodes.E_FILENOTFOUND || entry.IsDir || !string.Equals(entry.Name, name, StringComparison.OrdinalIgnoreCase))
                        {
                            return;
                        }
                        if (entry.Encrypted && password == null)
                        {
                            code = ztvErrorCodes.E_NOPASSWORD;
                            return;
                        }
                        try
                        {
                            string file = Path.Combine(Reading.Local(TempDir), Path.GetFileName(Reading.Local(entry.Name)));
                            bool extract = true;
                            using (Stream input = entry.Open(password))
                            {
                                ev?.OnExtractActivate();
                                ev?.OnExtractBegin(name, 1, ref extract);
                                using (Stream output = File.Create(file))
                                {
                                    input.CopyTo(output);
                                }
                            }
                            ev?.OnExtractEnd(name, true);
                            ev?.OnExtractDeactivate();
                            target = file;
                        }
                        catch (Exception) when (password != null)
                        {
                            code = ztvErrorCodes.M_INVALIDPW;
                        }
                    });
                    if (target != null)
                    {
                        return Open(name, target);
                    }
                    if (code == ztvErrorCodes.E_FILENOTFOUND || attempt >= PasswordAttempts)
                    {
                        ev?.OnError(name, ToolKit.ZtvStr((int)code), "", (int)code);
                        return false;
                    }
                    string given = "";
                    bool tryAgain = true;
                    ev?.OnGetPassword(name, ref given, ref tryAgain);
                    if (string.IsNullOrEmpty(given) || !tryAgain)
                    {
                        ev?.OnError(name, ToolKit.ZtvStr((int)ztvErrorCodes.E_NOPASSWORD), "", (int)ztvErrorCodes.E_NOPASSWORD);
                        return false;
                    }
                    password = given;
                }
            }
            catch (Exception e)
            {
                ev?.OnError(name, e.Message, "", (int)ztvErrorCodes.E_FREAD);
                return false;
            }
            finally
            {
                ev?.OnDeactivate();
            }
        }
    }
}
