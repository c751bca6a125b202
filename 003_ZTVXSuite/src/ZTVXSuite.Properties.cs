namespace ZTVXSuite
{
    using System;
    using System.Runtime.CompilerServices;
    using StdVCL;
    using System.Runtime.InteropServices;

    public partial interface IArc2ArcX
    {
        string ArchiveFile { get; set; }
        string OutArchiveFile { get; set; }
        ZTVXSuite.ztvOutArcType OutArcType { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        bool ConfirmOverwrites { get; set; }
    }

    public partial class Arc2ArcXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string OutArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvOutArcType OutArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IArchiveEditorX
    {
        String ArchiveFile { get; set; }
        ZTVXSuite.ztvArcType ArcType { get; set; }
        bool RecurseDirs { get; set; }
        bool TranslateOemChar { get; set; }
        Int32 ArchiveDate { get; }
        Int32 Attributes { get; set; }
        bool Cancel { get; set; }
    }

    public partial class ArchiveEditorXClass
    {
        public virtual extern String ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern Int32 ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern Int32 Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IBlakHoleX
    {
        string ArchiveFile { get; set; }
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        StdVCL.IStrings ExcludeSpec { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        bool RecurseDirs { get; set; }
        bool StoreEmptySubDirs { get; set; }
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        ZTVXSuite.ztvSwitch Switch { get; set; }
        bool TranslateOemChar { get; set; }
    }

    public partial class BlakHoleXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IFindFileX
    {
        string ParentArchive { get; set; }
        string DirSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        [DispId(0xd6)]
        StdVCL.IStrings Passwords { get; set; }
        [DispId(0xce)]
        bool RecurseNestedArchives { get; set; }
        bool RecurseNestedProtectedArchives { get; set; }
        bool RecurseDirs { get; set; }
        string RootDir { get; set; }
        [DispId(0xd5)]
        int ZipCmntBufSize { get; set; }
        bool Cancel { get; set; }
        int CRC { get; }
        System.DateTime Date { get; }
        bool Encrypted { get; }
        int ExternalAttr { get; }
        string FileName { get; }
        ushort InternalAttr { get; }
        short Ratio { get; }
        string sCompressionMethod { get; }
        string VolumeName { get; }
        [DispId(0x104)]
        short wCompressionMethod { get; }
        [DispId(0x105)]
        bool TranslateOemChar { get; set; }
        [DispId(0x108)]
        int ArchiveDate { get; }
        [DispId(0x109)]
        string ArchiveFile { get; set; }
        ZTVXSuite.ztvArcType ArcType { get; set; }
        string PackedSize { get; }
        string UnpackedSize { get; }
        [DispId(0x11a)]
        StdVCL.IStrings FileSpec { get; set; }
        string FileComment { get; }
        [DispId(0x10d)]
        int Attributes { get; set; }
        [DispId(0xc9)]
        int AttributesEx { get; set; }
        [DispId(0xd8)]
        string CurArchive { get; }
        [DispId(0xcd)]
        StdVCL.IStrings ArchiveExt { get; set; }
    }

    public partial class FindFileXClass
    {
        public virtual extern string ParentArchive { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string DirSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xd6)]
        public virtual extern StdVCL.IStrings Passwords { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xce)]
        public virtual extern bool RecurseNestedArchives { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseNestedProtectedArchives { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string RootDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xd5)]
        public virtual extern int ZipCmntBufSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int CRC { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern System.DateTime Date { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern bool Encrypted { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern int ExternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern ushort InternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern short Ratio { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string sCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x104)]
        public virtual extern short wCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x105)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x108)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x109)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string PackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string UnpackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x11a)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string FileComment { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0x10d)]
        public virtual extern int Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xc9)]
        public virtual extern int AttributesEx { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xd8)]
        public virtual extern string CurArchive { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0xcd)]
        public virtual extern StdVCL.IStrings ArchiveExt { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IGZipX
    {
        string ArchiveFile { get; set; }
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        StdVCL.IStrings ExcludeSpec { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        bool RecurseDirs { get; set; }
        bool StoreEmptySubDirs { get; set; }
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        ZTVXSuite.ztvSwitch Switch { get; set; }
        bool TranslateOemChar { get; set; }
        ZTVXSuite.ztvDeflateType DeflateType { get; set; }
    }

    public partial class GZipXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeflateType DeflateType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IJarX
    {
        string ArchiveFile { get; set; }
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        StdVCL.IStrings ExcludeSpec { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        bool RecurseDirs { get; set; }
        bool StoreEmptySubDirs { get; set; }
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        ZTVXSuite.ztvSwitch Switch { get; set; }
        bool TranslateOemChar { get; set; }
        ZTVXSuite.ztvDeflateType DeflateType { get; set; }
    }

    public partial class JarXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeflateType DeflateType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface ILhaX
    {
        string ArchiveFile { get; set; }
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        StdVCL.IStrings ExcludeSpec { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        bool RecurseDirs { get; set; }
        bool StoreEmptySubDirs { get; set; }
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        ZTVXSuite.ztvSwitch Switch { get; set; }
        bool TranslateOemChar { get; set; }
    }

    public partial class LhaXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IMakeCabX
    {
        string ArchiveFile { get; set; }
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        StdVCL.IStrings ExcludeSpec { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        bool RecurseDirs { get; set; }
        bool StoreEmptySubDirs { get; set; }
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        ZTVXSuite.ztvSwitch Switch { get; set; }
        bool TranslateOemChar { get; set; }
    }

    public partial class MakeCabXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IMakeSFXX
    {
        [DispId(202)]
        string ArchiveFile { get; set; }
        [DispId(203)]
        string TargetFile { get; set; }
        [DispId(204)]
        string SfxStubDir { get; set; }
        [DispId(229)]
        bool Cancel { get; set; }
        [DispId(256)]
        bool TranslateOemChar { get; set; }
        [DispId(259)]
        int ArchiveDate { get; }
        [DispId(260)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
    }

    public partial class MakeSFXXClass
    {
        [DispId(202)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern string TargetFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern string SfxStubDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(229)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(256)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(259)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(260)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface ITarX
    {
        [DispId(202)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
        [DispId(203)]
        string DefaultExt { get; set; }
        [DispId(204)]
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        [DispId(205)]
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        [DispId(228)]
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        [DispId(206)]
        ZTVXSuite.ztvSwitch Switch { get; set; }
        [DispId(207)]
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        [DispId(208)]
        bool StoreEmptySubDirs { get; set; }
        [DispId(209)]
        IStrings FileSpec { get; set; }
        [DispId(210)]
        bool RecurseDirs { get; set; }
        [DispId(211)]
        string TempDir { get; set; }
        [DispId(212)]
        short UnixUID { get; set; }
        [DispId(213)]
        short UnixGID { get; set; }
        [DispId(214)]
        string UnixUName { get; set; }
        [DispId(215)]
        string UnixGName { get; set; }
        [DispId(229)]
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        [DispId(230)]
        IStrings ExcludeSpec { get; set; }
        [DispId(222)]
        IStrings StoreFilesOfType { get; set; }
        [DispId(224)]
        string FileName { get; set; }
        [DispId(227)]
        string ArchiveFile { get; set; }
        [DispId(254)]
        bool Cancel { get; set; }
        [DispId(256)]
        int CRC { get; }
        [DispId(257)]
        System.DateTime Date { get; }
        [DispId(258)]
        bool Encrypted { get; }
        [DispId(260)]
        int ExternalAttr { get; }
        [DispId(261)]
        bool IncludeHiddenDirs { get; set; }
        [DispId(262)]
        ushort InternalAttr { get; }
        [DispId(268)]
        short Ratio { get; }
        [DispId(269)]
        string sCompressionMethod { get; }
        [DispId(276)]
        short wCompressionMethod { get; }
        [DispId(275)]
        string VolumeName { get; }
        [DispId(277)]
        bool TranslateOemChar { get; set; }
        [DispId(279)]
        int ArchiveDate { get; }
        [DispId(265)]
        string PackedSize { get; }
        [DispId(274)]
        string UnpackedSize { get; }
        [DispId(216)]
        string DefaultDir { get; set; }
        [DispId(217)]
        int Attributes { get; set; }
        [DispId(218)]
        int AttributesEx { get; set; }
        [DispId(201)]
        bool VerifyBeforeDelete { get; set; }
    }

    public partial class TarXClass
    {
        [DispId(202)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern string DefaultExt { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(228)]
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(210)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(211)]
        public virtual extern string TempDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(212)]
        public virtual extern short UnixUID { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(213)]
        public virtual extern short UnixGID { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(214)]
        public virtual extern string UnixUName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(215)]
        public virtual extern string UnixGName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(229)]
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(230)]
        public virtual extern IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(222)]
        public virtual extern IStrings StoreFilesOfType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(224)]
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(227)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(254)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(256)]
        public virtual extern int CRC { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(257)]
        public virtual extern System.DateTime Date { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(258)]
        public virtual extern bool Encrypted { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(260)]
        public virtual extern int ExternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(261)]
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(262)]
        public virtual extern ushort InternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(268)]
        public virtual extern short Ratio { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(269)]
        public virtual extern string sCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(276)]
        public virtual extern short wCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(275)]
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(277)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(279)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(265)]
        public virtual extern string PackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(274)]
        public virtual extern string UnpackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(216)]
        public virtual extern string DefaultDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(217)]
        public virtual extern int Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(218)]
        public virtual extern int AttributesEx { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(201)]
        public virtual extern bool VerifyBeforeDelete { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface ITurboSearchX
    {
        [DispId(204)]
        string ArchiveFile { get; set; }
        [DispId(205)]
        StdVCL.IStrings ExcludeExts { get; set; }
        [DispId(206)]
        StdVCL.IStrings FileSpec { get; set; }
        [DispId(207)]
        bool IncludeHiddenDirs { get; set; }
        [DispId(208)]
        string SearchText { get; set; }
        [DispId(202)]
        StdVCL.IStrings Passwords { get; set; }
        [DispId(210)]
        bool RecurseDirs { get; set; }
        [DispId(211)]
        int OffsetBegin { get; set; }
        [DispId(212)]
        int OffsetEnd { get; set; }
        [DispId(213)]
        bool CaseSensitive { get; set; }
        [DispId(214)]
        ztvSearchFind SearchFind { get; set; }
        [DispId(215)]
        ztvSearchMode SearchMode { get; set; }
        [DispId(216)]
        int ZipCmntBufSize { get; set; }
        [DispId(226)]
        ztvCpuType CpuType { get; set; }
        [DispId(251)]
        bool Cancel { get; set; }
        [DispId(209)]
        int PasswordAttempts { get; set; }
        [DispId(274)]
        bool TranslateOemChar { get; set; }
        [DispId(277)]
        int ArchiveDate { get; }
        [DispId(278)]
        ztvArcType ArcType { get; set; }
        [DispId(281)]
        int Attributes { get; set; }
        [DispId(282)]
        int AttributesEx { get; set; }
    }

    public partial class TurboSearchXClass
    {
        [DispId(204)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern StdVCL.IStrings ExcludeExts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern string SearchText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(202)]
        public virtual extern StdVCL.IStrings Passwords { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(210)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(211)]
        public virtual extern int OffsetBegin { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(212)]
        public virtual extern int OffsetEnd { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(213)]
        public virtual extern bool CaseSensitive { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(214)]
        public virtual extern ztvSearchFind SearchFind { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(215)]
        public virtual extern ztvSearchMode SearchMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(216)]
        public virtual extern int ZipCmntBufSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(226)]
        public virtual extern ztvCpuType CpuType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(251)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern int PasswordAttempts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(274)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(277)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(278)]
        public virtual extern ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(281)]
        public virtual extern int Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(282)]
        public virtual extern int AttributesEx { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUUEncodeX
    {
        [DispId(202)]
        ztvArcType ArcType { get; set; }
        [DispId(203)]
        ztvCompressMethod CompressMethod { get; set; }
        [DispId(204)]
        String DefaultExt { get; set; }
        [DispId(205)]
        Int32 KBytesPerVolume { get; set; }
        [DispId(206)]
        String OutFileName { get; set; }
        [DispId(207)]
        bool WriteTableToFile { get; set; }
        [DispId(208)]
        String FileName { get; set; }
        [DispId(224)]
        String ArchiveFile { get; set; }
        [DispId(253)]
        bool Cancel { get; set; }
        [DispId(201)]
        bool ConfirmOverwrites { get; set; }
        [DispId(277)]
        bool TranslateOemChar { get; set; }
        [DispId(279)]
        Int32 ArchiveDate { get; }
        [DispId(298)]
        String DefaultDir { get; set; }
    }

    public partial class UUEncodeXClass
    {
        [DispId(202)]
        public virtual extern ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern String DefaultExt { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern Int32 KBytesPerVolume { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern String OutFileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern bool WriteTableToFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern String FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(224)]
        public virtual extern String ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(253)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(201)]
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(277)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(279)]
        public virtual extern Int32 ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(298)]
        public virtual extern String DefaultDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnAceX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnAceXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnArcX
    {
        [DispId(201)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
        [DispId(202)]
        bool ConfirmOverwrites { get; set; }
        [DispId(203)]
        bool CreateStoredDirs { get; set; }
        [DispId(204)]
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        [DispId(205)]
        string ExtractDir { get; set; }
        [DispId(206)]
        StdVCL.IStrings FileSpec { get; set; }
        [DispId(207)]
        ZTVXSuite.ztvOverwriteMode OverwriteMode { get; set; }
        [DispId(208)]
        bool RestoreFileAttr { get; set; }
        [DispId(209)]
        bool UseStoredDirs { get; set; }
        [DispId(263)]
        string VolumeName { get; }
        [DispId(215)]
        string ArchiveFile { get; set; }
        [DispId(216)]
        ZTVXSuite.ztvCpuType CpuType { get; set; }
        [DispId(217)]
        bool RecurseDirs { get; set; }
        [DispId(242)]
        bool Cancel { get; set; }
        [DispId(248)]
        string FileName { get; set; }
        [DispId(265)]
        bool TranslateOemChar { get; set; }
        [DispId(268)]
        int ArchiveDate { get; }
        [DispId(211)]
        StdVCL.IStrings ExcludeSpec { get; set; }
    }

    public partial class UnArcXClass
    {
        [DispId(201)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(202)]
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern bool CreateStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern ZTVXSuite.ztvOverwriteMode OverwriteMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern bool RestoreFileAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern bool UseStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(263)]
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(215)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(216)]
        public virtual extern ZTVXSuite.ztvCpuType CpuType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(217)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(242)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(248)]
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(265)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(268)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(211)]
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnArjX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnArjXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnBhX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnBhXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnCabX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnCabXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnGZipX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnGZipXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnJarX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnJarXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnLhaX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnLhaXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnRarX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnRarXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnTarX
    {
        [DispId(201)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
        [DispId(202)]
        bool ConfirmOverwrites { get; set; }
        [DispId(203)]
        bool CreateStoredDirs { get; set; }
        [DispId(204)]
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        [DispId(205)]
        string ExtractDir { get; set; }
        [DispId(206)]
        StdVCL.IStrings FileSpec { get; set; }
        [DispId(207)]
        ZTVXSuite.ztvOverwriteMode OverwriteMode { get; set; }
        [DispId(208)]
        bool RestoreFileAttr { get; set; }
        [DispId(209)]
        bool UseStoredDirs { get; set; }
        [DispId(263)]
        string VolumeName { get; }
        [DispId(215)]
        string ArchiveFile { get; set; }
        [DispId(216)]
        ZTVXSuite.ztvCpuType CpuType { get; set; }
        [DispId(217)]
        bool RecurseDirs { get; set; }
        [DispId(242)]
        bool Cancel { get; set; }
        [DispId(248)]
        string FileName { get; set; }
        [DispId(265)]
        bool TranslateOemChar { get; set; }
        [DispId(268)]
        int ArchiveDate { get; }
        [DispId(211)]
        StdVCL.IStrings ExcludeSpec { get; set; }
    }

    public partial class UnTarXClass
    {
        [DispId(201)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(202)]
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern bool CreateStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern ZTVXSuite.ztvOverwriteMode OverwriteMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern bool RestoreFileAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern bool UseStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(263)]
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(215)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(216)]
        public virtual extern ZTVXSuite.ztvCpuType CpuType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(217)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(242)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(248)]
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(265)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(268)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(211)]
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnZipX
    {
        string ArchiveFile { get; set; }
        bool ConfirmOverwrites { get; set; }
        string ExtractDir { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
    }

    public partial class UnZipXClass
    {
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IUnZooX
    {
        [DispId(201)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
        [DispId(202)]
        bool ConfirmOverwrites { get; set; }
        [DispId(203)]
        bool CreateStoredDirs { get; set; }
        [DispId(204)]
        string ExtractDir { get; set; }
        [DispId(205)]
        StdVCL.IStrings FileSpec { get; set; }
        [DispId(206)]
        ZTVXSuite.ztvOverwriteMode OverwriteMode { get; set; }
        [DispId(207)]
        bool RestoreFileAttr { get; set; }
        [DispId(208)]
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        [DispId(209)]
        bool UseStoredDirs { get; set; }
        [DispId(263)]
        string VolumeName { get; }
        [DispId(215)]
        string ArchiveFile { get; set; }
        [DispId(216)]
        ZTVXSuite.ztvCpuType CpuType { get; set; }
        [DispId(217)]
        bool RecurseDirs { get; set; }
        [DispId(242)]
        bool Cancel { get; set; }
        [DispId(248)]
        string FileName { get; set; }
        [DispId(265)]
        bool TranslateOemChar { get; set; }
        [DispId(268)]
        int ArchiveDate { get; }
        [DispId(211)]
        StdVCL.IStrings ExcludeSpec { get; set; }
    }

    public partial class UnZooXClass
    {
        [DispId(201)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(202)]
        public virtual extern bool ConfirmOverwrites { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern bool CreateStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern string ExtractDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern ZTVXSuite.ztvOverwriteMode OverwriteMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern bool RestoreFileAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern bool UseStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(263)]
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(215)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(216)]
        public virtual extern ZTVXSuite.ztvCpuType CpuType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(217)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(242)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(248)]
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(265)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(268)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(211)]
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IZipRunX
    {
        [DispId(244)]
        bool Cancel { get; set; }
        [DispId(0xcd)]
        StdVCL.IStrings FileSpec { get; set; }
        [DispId(0x103)]
        int PasswordAttempts { get; set; }
        [DispId(0x105)]
        string TempDir { get; set; }
        [DispId(0x10d)]
        bool TranslateOemChar { get; set; }
        [DispId(0x110)]
        int ArchiveDate { get; }
        [DispId(0xca)]
        string ArchiveFile { get; set; }
        [DispId(0xcb)]
        ztvArcType ArcType { get; set; }
        [DispId(0xda)]
        ztvCpuType CpuType { get; set; }
        [DispId(0xce)]
        string CommandLineParams { get; set; }
        [DispId(0xcc)]
        ztvExecMethod ExecutionMethod { get; set; }
        [DispId(0xd1)]
        StdVCL.IStrings Passwords { get; set; }
        [DispId(0xdb)]
        bool RecurseDirs { get; set; }
        [DispId(0xcf)]
        bool UseStoredDirs { get; set; }
        [DispId(0xd0)]
        ztvExecState WindowState { get; set; }
        [DispId(0xd2)]
        int ZipCmntBufSize { get; set; }
    }

    public partial class ZipRunXClass
    {
        [DispId(244)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xcd)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x103)]
        public virtual extern int PasswordAttempts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x105)]
        public virtual extern string TempDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x10d)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x110)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(0xca)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xcb)]
        public virtual extern ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xda)]
        public virtual extern ztvCpuType CpuType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xce)]
        public virtual extern string CommandLineParams { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xcc)]
        public virtual extern ztvExecMethod ExecutionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xd1)]
        public virtual extern StdVCL.IStrings Passwords { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xdb)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xcf)]
        public virtual extern bool UseStoredDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xd0)]
        public virtual extern ztvExecState WindowState { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0xd2)]
        public virtual extern int ZipCmntBufSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IZipSearchX
    {
        [DispId(204)]
        string ArchiveFile { get; set; }
        [DispId(205)]
        StdVCL.IStrings ExcludeExts { get; set; }
        [DispId(206)]
        StdVCL.IStrings FileSpec { get; set; }
        bool IncludeHiddenDirs { get; set; }
        [DispId(208)]
        string SearchText { get; set; }
        StdVCL.IStrings Passwords { get; set; }
        bool RecurseDirs { get; set; }
        [DispId(211)]
        int OffsetBegin { get; set; }
        [DispId(212)]
        int OffsetEnd { get; set; }
        [DispId(213)]
        bool CaseSensitive { get; set; }
        ZTVXSuite.ztvSearchFind SearchFind { get; set; }
        ZTVXSuite.ztvSearchMode SearchMode { get; set; }
        [DispId(216)]
        int ZipCmntBufSize { get; set; }
        ZTVXSuite.ztvCpuType CpuType { get; set; }
        [DispId(251)]
        bool Cancel { get; set; }
        [DispId(209)]
        int PasswordAttempts { get; set; }
        [DispId(266)]
        string TempDir { get; set; }
        [DispId(274)]
        bool TranslateOemChar { get; set; }
        int ArchiveDate { get; }
        [DispId(278)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
        [DispId(281)]
        int Attributes { get; set; }
        [DispId(282)]
        int AttributesEx { get; set; }
    }

    public partial class ZipSearchXClass
    {
        [DispId(204)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(205)]
        public virtual extern StdVCL.IStrings ExcludeExts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern string SearchText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings Passwords { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(211)]
        public virtual extern int OffsetBegin { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(212)]
        public virtual extern int OffsetEnd { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(213)]
        public virtual extern bool CaseSensitive { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSearchFind SearchFind { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSearchMode SearchMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(216)]
        public virtual extern int ZipCmntBufSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCpuType CpuType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(251)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern int PasswordAttempts { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(266)]
        public virtual extern string TempDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(274)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(278)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(281)]
        public virtual extern int Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(282)]
        public virtual extern int AttributesEx { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IZipSplitGlueX
    {
        ZTVXSuite.ztvArcType ArcType { get; set; }
        string ArchiveFile { get; set; }
        string OutArchiveFile { get; set; }
    }

    public partial class ZipSplitGlueXClass
    {
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string OutArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IZipSplitterX
    {
        StdVCL.IStrings VolumeSizeNames { get; set; }
        ZTVXSuite.ztvCustomSizeType CustomSizeType { get; set; }
        ZTVXSuite.ztvPartType PartType { get; set; }
        ZTVXSuite.ztvArcType ArcType { get; set; }
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        string DefaultExt { get; set; }
        ZTVXSuite.ztvDeflateType DeflateType { get; set; }
        bool EncryptHeaders { get; set; }
        bool IncludeHiddenDirs { get; set; }
        int LeaveSpaceOnFirstDisk { get; set; }
        string Password { get; set; }
        StdVCL.IStrings FileSpec { get; set; }
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        StdVCL.IStrings StoreFilesOfType { get; set; }
        bool StoreEmptySubDirs { get; set; }
        string TempDir { get; set; }
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        StdVCL.IStrings ExcludeSpec { get; set; }
        bool RecurseDirs { get; set; }
        string FileName { get; set; }
        ZTVXSuite.ztvSwitch Switch { get; set; }
        string ArchiveFile { get; set; }
        bool Cancel { get; set; }
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        int CRC { get; }
        System.DateTime Date { get; }
        bool Encrypted { get; }
        int ExternalAttr { get; }
        ushort InternalAttr { get; }
        short Ratio { get; }
        string sCompressionMethod { get; }
        string VolumeName { get; }
        short wCompressionMethod { get; }
        bool TranslateOemChar { get; set; }
        int ArchiveDate { get; }
        string PackedSize { get; }
        string UnpackedSize { get; }
        string DefaultDir { get; set; }
        int Attributes { get; set; }
        int AttributesEx { get; set; }
        int PartSize { get; set; }
        ZTVXSuite.ztvEncryptionMethod EncryptionMethodUsed { get; set; }
    }

    public partial class ZipSplitterXClass
    {
        public virtual extern StdVCL.IStrings VolumeSizeNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCustomSizeType CustomSizeType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvPartType PartType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string DefaultExt { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeflateType DeflateType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool EncryptHeaders { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int LeaveSpaceOnFirstDisk { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string Password { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings StoreFilesOfType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string TempDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int CRC { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern System.DateTime Date { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern bool Encrypted { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern int ExternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern ushort InternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern short Ratio { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string sCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern short wCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string PackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string UnpackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string DefaultDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int AttributesEx { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int PartSize { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern ZTVXSuite.ztvEncryptionMethod EncryptionMethodUsed { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IZipTVX
    {
        ZTVXSuite.ztvArcType ArcType { get; set; }
        string ArchiveComment { get; }
        string ArchiveFile { get; set; }
        System.DateTime Date { get; }
        bool Encrypted { get; }
        int ExternalAttr { get; }
        string FileName { get; }
        StdVCL.IStrings FileSpec { get; set; }
        string PackedSize { get; }
        short Ratio { get; }
        bool RecurseDirs { get; set; }
        bool ShowEmptyDirs { get; set; }
        int TotalPackedSize { get; }
        string UnpackedSize { get; }
    }

    public partial class ZipTVXClass
    {
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string ArchiveComment { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern System.DateTime Date { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern bool Encrypted { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern int ExternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern string PackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern short Ratio { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern bool ShowEmptyDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        public virtual extern int TotalPackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        public virtual extern string UnpackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
    }

    public partial interface IZipX
    {
        [DispId(205)]
        ZTVXSuite.ztvCompressionMethod CompressionMethod { get; set; }
        [DispId(216)]
        ZTVXSuite.ztvSwitch Switch { get; set; }
        [DispId(203)]
        ZTVXSuite.ztvArcType ArcType { get; set; }
        [DispId(204)]
        ZTVXSuite.ztvCompressMethod CompressMethod { get; set; }
        [DispId(226)]
        ZTVXSuite.ztvDateAttribute DateAttribute { get; set; }
        [DispId(206)]
        string DefaultExt { get; set; }
        [DispId(207)]
        ZTVXSuite.ztvDeflateType DeflateType { get; set; }
        [DispId(208)]
        bool EncryptHeaders { get; set; }
        [DispId(210)]
        bool IncludeHiddenDirs { get; set; }
        [DispId(209)]
        int LeaveSpaceOnFirstDisk { get; set; }
        [DispId(211)]
        string Password { get; set; }
        [DispId(212)]
        StdVCL.IStrings FileSpec { get; set; }
        [DispId(213)]
        ZTVXSuite.ztvStoredDirNames StoredDirNames { get; set; }
        [DispId(214)]
        StdVCL.IStrings StoreFilesOfType { get; set; }
        [DispId(215)]
        bool StoreEmptySubDirs { get; set; }
        [DispId(217)]
        string TempDir { get; set; }
        [DispId(227)]
        ZTVXSuite.ztvDeleteOptions DeleteOptions { get; set; }
        [DispId(228)]
        StdVCL.IStrings ExcludeSpec { get; set; }
        [DispId(229)]
        bool RecurseDirs { get; set; }
        [DispId(223)]
        string FileName { get; set; }
        [DispId(225)]
        string ArchiveFile { get; set; }
        [DispId(254)]
        bool Cancel { get; set; }
        [DispId(256)]
        int CRC { get; }
        [DispId(257)]
        System.DateTime Date { get; }
        [DispId(258)]
        bool Encrypted { get; }
        [DispId(260)]
        int ExternalAttr { get; }
        [DispId(261)]
        ushort InternalAttr { get; }
        [DispId(266)]
        short Ratio { get; }
        [DispId(267)]
        string sCompressionMethod { get; }
        [DispId(273)]
        string VolumeName { get; }
        [DispId(274)]
        short wCompressionMethod { get; }
        [DispId(275)]
        bool TranslateOemChar { get; set; }
        [DispId(277)]
        int ArchiveDate { get; }
        [DispId(264)]
        string PackedSize { get; }
        [DispId(272)]
        string UnpackedSize { get; }
        [DispId(283)]
        string DefaultDir { get; set; }
        [DispId(284)]
        int Attributes { get; set; }
        [DispId(285)]
        int AttributesEx { get; set; }
        [DispId(233)]
        bool VerifyBeforeDelete { get; set; }
        [DispId(237)]
        ZTVXSuite.ztvEncryptionMethod EncryptionMethodUsed { get; set; }
    }

    public partial class ZipXClass
    {
        [DispId(205)]
        public virtual extern ZTVXSuite.ztvCompressionMethod CompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(216)]
        public virtual extern ZTVXSuite.ztvSwitch Switch { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(203)]
        public virtual extern ZTVXSuite.ztvArcType ArcType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(204)]
        public virtual extern ZTVXSuite.ztvCompressMethod CompressMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(226)]
        public virtual extern ZTVXSuite.ztvDateAttribute DateAttribute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(206)]
        public virtual extern string DefaultExt { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(207)]
        public virtual extern ZTVXSuite.ztvDeflateType DeflateType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(208)]
        public virtual extern bool EncryptHeaders { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(210)]
        public virtual extern bool IncludeHiddenDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(209)]
        public virtual extern int LeaveSpaceOnFirstDisk { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(211)]
        public virtual extern string Password { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(212)]
        public virtual extern StdVCL.IStrings FileSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(213)]
        public virtual extern ZTVXSuite.ztvStoredDirNames StoredDirNames { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(214)]
        public virtual extern StdVCL.IStrings StoreFilesOfType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(215)]
        public virtual extern bool StoreEmptySubDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(217)]
        public virtual extern string TempDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(227)]
        public virtual extern ZTVXSuite.ztvDeleteOptions DeleteOptions { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(228)]
        public virtual extern StdVCL.IStrings ExcludeSpec { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(229)]
        public virtual extern bool RecurseDirs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(223)]
        public virtual extern string FileName { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(225)]
        public virtual extern string ArchiveFile { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(254)]
        public virtual extern bool Cancel { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(256)]
        public virtual extern int CRC { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(257)]
        public virtual extern System.DateTime Date { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(258)]
        public virtual extern bool Encrypted { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(260)]
        public virtual extern int ExternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(261)]
        public virtual extern ushort InternalAttr { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(266)]
        public virtual extern short Ratio { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(267)]
        public virtual extern string sCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(273)]
        public virtual extern string VolumeName { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(274)]
        public virtual extern short wCompressionMethod { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(275)]
        public virtual extern bool TranslateOemChar { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(277)]
        public virtual extern int ArchiveDate { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(264)]
        public virtual extern string PackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(272)]
        public virtual extern string UnpackedSize { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(283)]
        public virtual extern string DefaultDir { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(284)]
        public virtual extern int Attributes { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(285)]
        public virtual extern int AttributesEx { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(233)]
        public virtual extern bool VerifyBeforeDelete { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(237)]
        public virtual extern ZTVXSuite.ztvEncryptionMethod EncryptionMethodUsed { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
    }

    public partial interface IZipRunX
    {
        [DispId(220)]
        string ArcTypeName();
        [DispId(-552)]
        void AboutBox();
        [DispId(288)]
        string GetZtvStr(int Code);
        [DispId(201)]
        bool Execute(string FileToRun);
    }

    public partial interface IArchiveEditorX
    {
        int get_FileAttr(int index);
        void set_FileAttr(int index, int value);
    }

    public partial class ArchiveEditorXClass
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int get_FileAttr(int index);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void set_FileAttr(int index, int value);
    }

}
