namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("0F072B87-BF0D-4382-BD76-633B8C8BBBF4")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IArchiveEditorXEvents
    {
        [DispId(1)]
        void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode);
        [DispId(2)]
        void OnGetCompressedFileName(string FileName);
        [DispId(3)]
        void OnBatchSkipFile(string OldFileName, string NewFileName, int Index, ref bool SkipChange);
        [DispId(4)]
        void OnElapsedTime(float ElapsedTime);
    }

    [Guid("AD6523FE-5884-4842-8DD3-020EFD31945F")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IFileScanXEvents
    {
        [DispId(1)]
        void OnRootDirChange(string Dir);
        [DispId(2)]
        void OnRecurseDir(string Directory);
        [DispId(3)]
        void OnScanFile(string FileName, int FilesCount, string FilesSize);
        [DispId(4)]
        void OnFinished(int FilesCount, string FilesSize);
        [DispId(5)]
        void OnListFoundFiles(string FileName, string Attr, string Size, System.DateTime DateTime, string FullPath);
        [DispId(6)]
        void OnListBegin();
        [DispId(7)]
        void OnListEnd();
    }

    [Guid("D2EB42AB-941F-48E0-81E0-3354FB1763C5")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IMakeCabXEvents
    {
        [DispId(1)]
        void OnActivate();
        [DispId(2)]
        void OnBegin(string Comment, int UncompressedSize, ref bool Cancel);
        [DispId(3)]
        void OnDeactivate();
        [DispId(4)]
        void OnDeleteFile(string Name, int TotalSourceSize, int FilesAdded);
        [DispId(5)]
        void OnRecurseDir(string Name);
        [DispId(6)]
        void OnEnd(string Comment, bool Succeeded);
        [DispId(7)]
        void OnError(string Operation, string FileName, string Comment, int ErrorNum);
        [DispId(8)]
        void OnNonWriteableArchive(string ArcFileName, ref bool Cancel);
        [DispId(9)]
        void OnProgress(short Count, short MaxCount);
        [DispId(10)]
        void OnRead(int ProgressPos, int UncompressedSize);
        [DispId(11)]
        void OnRenameFile(string Name, ref string NewName);
        [DispId(12)]
        void OnElapsedTime(float Time);
        [DispId(13)]
        void OnReplaceFile(string Name, string NewName, DateTime Date, DateTime NewDate, string Comment, string NewComment, int Size, int NewSize, ref bool Replace);
        [DispId(14)]
        void OnFileScanStatus(string FullName, int NewSize, string Status);
        [DispId(15)]
        void OnGetNextCabinet(object Sender, string CabFileName, int CabFileSequence, ref bool Cancel);
        [DispId(16)]
        void OnExcludeFile(string Name);
    }

    [Guid("D8864FD7-AF09-40E0-A969-3FDE619A4620")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IZipCheckXEvents
    {
        [DispId(1)]
        void OnActivate();
        [DispId(2)]
        void OnBegin(string fileName, int count, ref bool cancel);
        [DispId(3)]
        void OnChangeArchive(string archiveFile, ztvArcType archiveType);
        [DispId(4)]
        void OnDeactivate();
        [DispId(5)]
        void OnEnd(string fileName);
        [DispId(6)]
        void OnError(string fileName, string extendedMessage, string volumeName, int errorCode);
        [DispId(7)]
        void OnGetPassword(string fileName, ref string password, ref bool tryAgain);
        [DispId(8)]
        void OnGetZipFirstDisk(ref bool cancel);
        [DispId(9)]
        void OnGetZipNextDisk(string volumeName, ref bool cancel);
        [DispId(10)]
        void OnGetZipLastDisk(ref bool cancel);
        [DispId(11)]
        void OnNestedTarFile(string fileName, ref bool process);
        [DispId(12)]
        void OnNextVolume(ref string volumeName, int volumeId, bool exists, ref bool cancel);
        [DispId(13)]
        void OnProgress(short byteProgress, short fileProgress);
        [DispId(14)]
        void OnStatus(string message, bool visible);
        [DispId(15)]
        void OnElapsedTime(float elapsedTime);
        [DispId(16)]
        void OnCorruptZipHeader(short headerType, ref bool cancel);
    }

    [Guid("314A8FFE-E36A-43E0-A947-82BC5D91EB94")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IZipKeyXEvents
    {
        [DispId(1)]
        void OnBegin(string FileName, int Count, ref bool Extract);
        [DispId(2)]
        void OnChange(string a, int b, int c);
        [DispId(3)]
        void OnEnd(string FileName, bool CRC_PASS);
        [DispId(4)]
        void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode);
        [DispId(5)]
        void OnFound(string a, string b);
        [DispId(6)]
        void OnActivate();
        [DispId(7)]
        void OnDeactivate();
        [DispId(8)]
        void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
        [DispId(9)]
        void OnGetZipFirstDisk(ref bool Cancel);
        [DispId(10)]
        void OnGetZipNextDisk(string VolumeName, ref bool Cancel);
        [DispId(11)]
        void OnGetZipLastDisk(ref bool Cancel);
        [DispId(12)]
        void OnProgress(short ProgressByFile, short ProgressByArchive);
        [DispId(13)]
        void OnElapsedTime(float ElapsedTime);
        [DispId(14)]
        void OnCorruptZipHeader(short HeadFlags, ref bool Cancel);
    }

    [Guid("56F998E8-9A6A-5D3F-9D31-793C2F3F85AE")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public partial interface IZipCheckX
    {
        [DispId(218)]
        string ArcTypeName();
        [DispId(-552)]
        void AboutBox();
        [DispId(285)]
        string GetZtvStr(int Code);
        [DispId(201)]
        void Activate();
    }

    [Guid("B3C83808-761D-5266-AB19-144F995EDB32")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public partial interface IZipKeyX
    {
        [DispId(224)]
        string ArcTypeName();
        [DispId(-552)]
        void AboutBox();
        [DispId(289)]
        string GetZtvStr(int Code);
        [DispId(201)]
        void Activate();
    }

    [ComEventInterface(typeof(IArc2ArcXEvents), typeof(IArc2ArcXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IArc2ArcXEvents_Event
    {
    }

    [ComEventInterface(typeof(IArchiveEditorXEvents), typeof(IArchiveEditorXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IArchiveEditorXEvents_Event
    {
    }

    [ComVisible(false)]
    public interface IArchiveSplitterXEvents_Event
    {
    }

    [ComEventInterface(typeof(IBlakHoleXEvents), typeof(IBlakHoleXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IBlakHoleXEvents_Event
    {
    }

    [ComEventInterface(typeof(IFileScanXEvents), typeof(IFileScanXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IFileScanXEvents_Event
    {
    }

    [ComEventInterface(typeof(IFindFileXEvents), typeof(IFindFileXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IFindFileXEvents_Event
    {
    }

    [ComVisible(false)]
    public interface IJarXEvents_Event
    {
    }

    [ComEventInterface(typeof(ILhaXEvents), typeof(ILhaXEvents_EventProvider))]
    [ComVisible(false)]
    public interface ILhaXEvents_Event
    {
    }

    [ComEventInterface(typeof(IMakeCabXEvents), typeof(IMakeCabXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IMakeCabXEvents_Event
    {
    }

    [ComEventInterface(typeof(IMakeSFXXEvents), typeof(IMakeSFXXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IMakeSFXXEvents_Event
    {
    }

    [ComEventInterface(typeof(IRegArchiveXEvents), typeof(IRegArchiveXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IRegArchiveXEvents_Event
    {
    }

    [ComEventInterface(typeof(ITarXEvents), typeof(ITarXEvents_EventProvider))]
    [ComVisible(false)]
    public interface ITarXEvents_Event
    {
    }

    [ComEventInterface(typeof(ITurboSearchXEvents), typeof(ITurboSearchXEvents_EventProvider))]
    [ComVisible(false)]
    public interface ITurboSearchXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUUDecodeXEvents), typeof(IUUDecodeXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUUDecodeXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUUEncodeXEvents), typeof(IUUEncodeXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUUEncodeXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnAceXEvents), typeof(IUnAceXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnAceXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnArcXEvents), typeof(IUnArcXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnArcXEvents_Event
    {
    }

    [ComVisible(false)]
    public interface IUnArjXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnBhXEvents), typeof(IUnBhXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnBhXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnCabXEvents), typeof(IUnCabXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnCabXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnGZipXEvents), typeof(IUnGZipXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnGZipXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnJarXEvents), typeof(IUnJarXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnJarXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnLhaXEvents), typeof(IUnLhaXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnLhaXEvents_Event
    {
    }

    [ComVisible(false)]
    public interface IUnRarXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnSFXXEvents), typeof(IUnSFXXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnSFXXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnTarXEvents), typeof(IUnTarXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnTarXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnZipXEvents), typeof(IUnZipXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnZipXEvents_Event
    {
    }

    [ComEventInterface(typeof(IUnZooXEvents), typeof(IUnZooXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IUnZooXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipCheckXEvents), typeof(IZipCheckXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipCheckXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipKeyXEvents), typeof(IZipKeyXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipKeyXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipRunXEvents), typeof(IZipRunXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipRunXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipSearchXEvents), typeof(IZipSearchXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipSearchXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipSplitGlueXEvents), typeof(IZipSplitGlueXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipSplitGlueXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipSplitterXEvents), typeof(IZipSplitterXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipSplitterXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipTVXEvents), typeof(IZipTVXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipTVXEvents_Event
    {
    }

    [ComEventInterface(typeof(IZipXEvents), typeof(IZipXEvents_EventProvider))]
    [ComVisible(false)]
    public interface IZipXEvents_Event
    {
    }

    [Guid("9E3F71AF-B740-4341-A5D3-7EBE166E1B0B")]
    [CoClass(typeof(Arc2ArcXClass))]
    [ComImport()]
    public interface Arc2ArcX : IArc2ArcX, IArc2ArcXEvents_Event
    {
    }

    [Guid("25FDAD41-93F0-47E6-A9F5-A9D017508289")]
    [CoClass(typeof(ArchiveEditorXClass))]
    [ComImport()]
    public interface ArchiveEditorX : IArchiveEditorX, IArchiveEditorXEvents_Event
    {
    }

    [Guid("28B31F4D-CC84-4AEC-B0A5-9B4231AAC3E6")]
    [CoClass(typeof(ArchiveSplitterXClass))]
    [ComImport()]
    public interface ArchiveSplitterX : IArchiveSplitterX, IArchiveSplitterXEvents_Event
    {
    }

    [Guid("846778DE-B699-4012-8F19-59F86D8A6F21")]
    [CoClass(typeof(BlakHoleXClass))]
    [ComImport()]
    public interface BlakHoleX : IBlakHoleX, IBlakHoleXEvents_Event
    {
    }

    [Guid("E5D76719-2E8F-4F05-BFF5-03C9F5FEA1DF")]
    [CoClass(typeof(FileScanXClass))]
    [ComImport()]
    public interface FileScanX : IFileScanX, IFileScanXEvents_Event
    {
    }

    [Guid("382794DD-162B-405B-B68D-A752EA148E54")]
    [CoClass(typeof(FindFileXClass))]
    [ComImport()]
    public interface FindFileX : IFindFileX, IFindFileXEvents_Event
    {
    }

    [Guid("D809BEC4-6AB8-4E10-ADE8-B4CF80331D0C")]
    [CoClass(typeof(GZipXClass))]
    [ComImport()]
    public interface GZipX : IGZipX, IGZipXEvents_Event
    {
    }

    [Guid("F64D987D-2010-493C-87CA-C69154B69B53")]
    [CoClass(typeof(JarXClass))]
    [ComImport()]
    public interface JarX : IJarX, IJarXEvents_Event
    {
    }

    [Guid("D9B84CBA-F188-4FBB-A2D9-1270A873BC0A")]
    [CoClass(typeof(LhaXClass))]
    [ComImport()]
    public interface LhaX : ILhaX, ILhaXEvents_Event
    {
    }

    [Guid("4064D514-A6CB-42A1-8AD0-5F3E6119130D")]
    [CoClass(typeof(MakeCabXClass))]
    [ComImport()]
    public interface MakeCabX : IMakeCabX, IMakeCabXEvents_Event
    {
    }

    [Guid("56B6426E-E90C-444F-A6A8-B87A9D8459F2")]
    [CoClass(typeof(MakeSFXXClass))]
    [ComImport()]
    public interface MakeSFXX : IMakeSFXX, IMakeSFXXEvents_Event
    {
    }

    [Guid("ECE304E7-F859-4E14-9220-D66D676FCACE")]
    [CoClass(typeof(RegArchiveXClass))]
    [ComImport()]
    public interface RegArchiveX : IRegArchiveX, IRegArchiveXEvents_Event
    {
    }

    [Guid("756C67F6-9C14-4E5F-8FE4-4865E9E268AA")]
    [CoClass(typeof(TarXClass))]
    [ComImport()]
    public interface TarX : ITarX, ITarXEvents_Event
    {
    }

    [Guid("491EA504-2ED1-421F-97C0-94A966E97B8E")]
    [CoClass(typeof(TurboSearchXClass))]
    [ComImport()]
    public interface TurboSearchX : ITurboSearchX, ITurboSearchXEvents_Event
    {
    }

    [Guid("2E517B52-33B2-42C9-ACA2-6A204FBA7EB3")]
    [CoClass(typeof(UUDecodeXClass))]
    [ComImport()]
    public interface UUDecodeX : IUUDecodeX, IUUDecodeXEvents_Event
    {
    }

    [Guid("1964FEF3-1B34-4F5D-B619-4CB48EE5691E")]
    [CoClass(typeof(UUEncodeXClass))]
    [ComImport()]
    public interface UUEncodeX : IUUEncodeX, IUUEncodeXEvents_Event
    {
    }

    [Guid("EDC569F7-97DC-50D5-BEAA-A0665CC20670")]
    [CoClass(typeof(UnAceXClass))]
    [ComImport()]
    public interface UnAceX : IUnAceX, IUnAceXEvents_Event
    {
    }

    [Guid("DDD88481-FE18-5342-8470-BEE3E1589DBE")]
    [CoClass(typeof(UnArcXClass))]
    [ComImport()]
    public interface UnArcX : IUnArcX, IUnArcXEvents_Event
    {
    }

    [Guid("43DD84C2-DC58-5AB7-B3C2-FD59B2BF9B01")]
    [CoClass(typeof(UnArjXClass))]
    [ComImport()]
    public interface UnArjX : IUnArjX, IUnArjXEvents_Event
    {
    }

    [Guid("29585C18-C619-452D-B4ED-D629414C8102")]
    [CoClass(typeof(UnBhXClass))]
    [ComImport()]
    public interface UnBhX : IUnBhX, IUnBhXEvents_Event
    {
    }

    [Guid("D0ED461E-B6E1-4B5D-A80D-F07F8343853F")]
    [CoClass(typeof(UnCabXClass))]
    [ComImport()]
    public interface UnCabX : IUnCabX, IUnCabXEvents_Event
    {
    }

    [Guid("EAFF9393-87B6-414C-8696-BCB3502B8FBD")]
    [CoClass(typeof(UnGZipXClass))]
    [ComImport()]
    public interface UnGZipX : IUnGZipX, IUnGZipXEvents_Event
    {
    }

    [Guid("A4225E60-4B32-4E1F-9262-B2CA19AB407E")]
    [CoClass(typeof(UnJarXClass))]
    [ComImport()]
    public interface UnJarX : IUnJarX, IUnJarXEvents_Event
    {
    }

    [Guid("B18C7542-8CA3-4BD4-B0F4-49B5DED979B1")]
    [CoClass(typeof(UnLhaXClass))]
    [ComImport()]
    public interface UnLhaX : IUnLhaX, IUnLhaXEvents_Event
    {
    }

    [Guid("B995B129-06D8-4F2C-85F9-9DB4B59C710E")]
    [CoClass(typeof(UnRarXClass))]
    [ComImport()]
    public interface UnRarX : IUnRarX, IUnRarXEvents_Event
    {
    }

    [Guid("5D3DC3C2-1E94-4869-ACF1-737811AA9DCF")]
    [CoClass(typeof(UnSFXXClass))]
    [ComImport()]
    public interface UnSFXX : IUnSFXX, IUnSFXXEvents_Event
    {
    }

    [Guid("CC490795-917C-4CB2-AC9F-C8BC6B80827D")]
    [CoClass(typeof(UnTarXClass))]
    [ComImport()]
    public interface UnTarX : IUnTarX, IUnTarXEvents_Event
    {
    }

    [Guid("1B09406c-31d2-4477-af7f-7c2771a66b80")]
    [CoClass(typeof(UnZipXClass))]
    [ComImport()]
    public interface UnZipX : IUnZipX, IUnZipXEvents_Event
    {
    }

    [Guid("7181ac97-2fbe-47ab-a3be-c823653099b8")]
    [CoClass(typeof(UnZooXClass))]
    [ComImport()]
    public interface UnZooX : IUnZooX, IUnZooXEvents_Event
    {
    }

    [Guid("56F998E8-9A6A-5D3F-9D31-793C2F3F85AE")]
    [CoClass(typeof(ZipCheckXClass))]
    [ComImport()]
    public interface ZipCheckX : IZipCheckX, IZipCheckXEvents_Event
    {
    }

    [Guid("B3C83808-761D-5266-AB19-144F995EDB32")]
    [CoClass(typeof(ZipKeyXClass))]
    [ComImport()]
    public interface ZipKeyX : IZipKeyX, IZipKeyXEvents_Event
    {
    }

    [Guid("49F20F69-7658-5DCE-8E9D-5752194C673F")]
    [CoClass(typeof(ZipRunXClass))]
    [ComImport()]
    public interface ZipRunX : IZipRunX, IZipRunXEvents_Event
    {
    }

    [Guid("FD22325F-8344-41AD-A1FC-85F380650C78")]
    [CoClass(typeof(ZipSearchXClass))]
    [ComImport()]
    public interface ZipSearchX : IZipSearchX, IZipSearchXEvents_Event
    {
    }

    [Guid("965DDE22-9D00-45DC-A934-226F34083290")]
    [CoClass(typeof(ZipSplitGlueXClass))]
    [ComImport()]
    public interface ZipSplitGlueX : IZipSplitGlueX, IZipSplitGlueXEvents_Event
    {
    }

    [Guid("2BF91CBF-8A35-5F08-938D-54F667D32446")]
    [CoClass(typeof(ZipSplitterXClass))]
    [ComImport()]
    public interface ZipSplitterX : IZipSplitterX, IZipSplitterXEvents_Event
    {
    }

    [Guid("614D0B66-A190-4136-8E6C-0E6AE352A5B9")]
    [CoClass(typeof(ZipTVXClass))]
    [ComImport()]
    public interface ZipTVX : IZipTVX, IZipTVXEvents_Event
    {
    }

    [Guid("5B327F17-38CB-4D0B-B7E6-1ACB1B5B280B")]
    [CoClass(typeof(ZipXClass))]
    [ComImport()]
    public interface ZipX : IZipX, IZipXEvents_Event
    {
    }

}
