// Stand-in for the archiving library's extractor controls (one per archive format): extracts the
// entries FileSpec takes into ExtractDir, keeping stored folders, and raises OnActivate, OnBegin,
// OnFileExists, OnGetPassword, OnProgress, OnEnd, OnError and OnDeactivate.
namespace ZTVXControls
{
    using System;
    using System.IO;
    using System.Linq;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using ZTVXSuite;

    public abstract class Extractor : Control
    {
        private Strings fileSpec = new Strings();

        public string ArchiveFile { get; set; }

        public bool ConfirmOverwrites { get; set; }

        public string ExtractDir { get; set; }

        public StdVCL.IStrings FileSpec { get { return fileSpec; } set { } }

        /// <summary>Raises an event on the sink by name; ref arguments come back in args.</summary>
        private object[] Raise(string name, params object[] args)
        {
            MethodInfo m = Sink == null ? null : Sink.GetType().GetMethod(name);
            if (m != null) m.Invoke(Sink, args);
            return args;
        }

        public int Extract()
        {
            Raise("OnActivate");
            int count = 0;
            try
            {
                if (this is UnBhX) throw new NotSupportedException("BlakHole archives are not supported");
                var all = new System.Collections.Generic.List<Entry>();
                Reading.Walk(ArchiveFile, e => { if (Reading.Matches(fileSpec, e.Name, true)) all.Add(e); });
                int files = all.Count(e => !e.IsDir), done = 0;
                string root = Reading.Local(ExtractDir);
                string password = null;
                Reading.Walk(ArchiveFile, e =>
                {
                    if (!Reading.Matches(fileSpec, e.Name, true)) return;
                    string target = Path.Combine(root, Reading.Local(e.Name));
                    if (e.IsDir)
                    {
                        Directory.CreateDirectory(target);
                        return;
                    }
                    done++;
                    if (!(bool)Raise("OnBegin", e.Name, done, true)[2]) return;
                    if (File.Exists(target))
                    {
                        object[] a = { e.Name, e.Name, (int)new FileInfo(target).Length, File.GetLastWriteTime(target), ztvOverwriteMode.omOverwrite };
                        if (ConfirmOverwrites) Raise("OnFileExists", a);
                        if ((ztvOverwriteMode)a[4] == ztvOverwriteMode.omSkip) return;
                        target = Path.Combine(root, Reading.Local((string)a[1]));
                    }
                    Stream data = null;
                    for (int tries = 0; data == null; tries++)
                    {
                        try
                        {
                            Stream open = e.Open(password);
                            if (e.Encrypted)
                            {
                                var copy = new MemoryStream();
                                open.CopyTo(copy);
                                copy.Position = 0;
                                open = copy;
                            }
                            data = open;
                        }
                        catch (Exception) when (e.Encrypted && tries < 3)
                        {
                            object[] a = Raise("OnGetPassword", e.Name, password ?? "", false);
                            password = (string)a[1];
                            if (!(bool)a[2] || string.IsNullOrEmpty(password)) tries = 3;
                        }
                        catch (Exception) when (e.Encrypted)
                        {
                            Raise("OnError", e.Name, "Wrong password", "", (int)ztvErrorCodes.M_INVALIDPW);
                            return;
                        }
                    }
                    Directory.CreateDirectory(Path.GetDirectoryName(target));
                    using (data)
                    using (FileStream output = File.Create(target))
                    {
                        byte[] buffer = new byte[65536];
                        long written = 0;
                        int n;
                        while ((n = data.Read(buffer, 0, buffer.Length)) > 0)
                        {
                            output.Write(buffer, 0, n);
                            written += n;
                            Raise("OnProgress", (short)(e.Size > 0 ? written * 100 / e.Size : 100), (short)((done - 1) * 100 / files));
                        }
                    }
                    File.SetLastWriteTime(target, e.Date);
                    Raise("OnProgress", (short)100, (short)(done * 100 / files));
                    Raise("OnEnd", e.Name, true);
                    count++;
                });
            }
            catch (TargetInvocationException ex)
            {
                throw ex.InnerException;
            }
            catch (Exception ex)
            {
                Raise("OnError", ArchiveFile, ex.Message, "", (int)(ex is NotSupportedException ? ztvErrorCodes.E_UNKNTYPE : ztvErrorCodes.E_INVALIDARC));
            }
            Raise("OnDeactivate");
            return count;
        }
    }

    [Guid("3D4E1E98-F609-43FB-B11E-B96C4C8DAD73")]
    public class UnZipX : Extractor { }

    [Guid("9F0B6DAB-9D31-4D80-85ED-72BCC0421483")]
    public class UnRarX : Extractor { }

    [Guid("AB27EBE7-9077-4879-8034-096B5C0A86C7")]
    public class UnAceX : Extractor { }

    [Guid("B15D4F1F-D6FF-425F-A041-54614E2B85EE")]
    public class UnArcX : Extractor { }

    [Guid("9BAE6E90-8D61-4C1F-85CA-EAFCE0131E31")]
    public class UnArjX : Extractor { }

    [Guid("FAB976CB-8F85-455B-802D-32024E2DC045")]
    public class UnBhX : Extractor { }

    [Guid("6FC47896-520C-4278-A05D-6FE26392345C")]
    public class UnCabX : Extractor { }

    [Guid("A7BCA3F4-CD62-4765-ABA2-B11F480AF742")]
    public class UnGZipX : Extractor { }

    [Guid("55DF37B9-00AB-4EB1-9841-2214942165A9")]
    public class UnJarX : Extractor { }

    [Guid("9BA63544-5404-4B91-ACED-476125BD1D3A")]
    public class UnLhaX : Extractor { }

    [Guid("0C5F5C64-5F15-437C-96D3-97EDC7B35225")]
    public class UnTarX : Extractor { }

    [Guid("DF3F4780-C2AE-4B69-BEF3-523862E661F4")]
    public class UnZooX : Extractor { }
}
