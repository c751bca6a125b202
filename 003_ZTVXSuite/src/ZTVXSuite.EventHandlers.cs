namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnCompressBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnCompressEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnExtractBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnExtractEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnFileExistsEventHandler(string FileName, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnIntegrityBeginEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnIntegrityEndEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnIntegrityStatusEventHandler(string FileName, bool PassFail);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnNestedTarFileEventHandler(string FileName, ref bool doUnTar);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IArc2ArcXEvents_OnRemoveTempfileEventHandler(string FileName);

    [ComVisible(false)]
    public delegate void IArchiveEditorXEvents_OnBatchSkipFileEventHandler(string OldFileName, string NewFileName, int Index, ref bool SkipChange);
    [ComVisible(false)]
    public delegate void IArchiveEditorXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler(string FileName);

    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnFileExistsEventHandler(string SplitArchiveFile, ref bool Overwrite);
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnSplitDeleteVolumeEventHandler(string VolumeName, ref bool DeleteToRecycleBin);
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnSplitNewVolumeEventHandler(int Index, string NewVolumeName);

    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnRenameDupeFileEventHandler(string FileName, ref string NewFileName, ref bool Rename);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnReplaceFileEventHandler(string FileName, string NewFileName, DateTime OldDate, DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace);
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnTmpFileMoveBeginEventHandler(string Archive, string TempFileName, ref bool Cancel);

    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnFinishedEventHandler(int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnListFoundFilesEventHandler(string FileName, string Attr, string Size, System.DateTime DateTime, string FullPath);
    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnRootDirChangeEventHandler(string Dir);
    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnScanFileEventHandler(string FileName, int FilesCount, string FilesSize);

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnChangeDirEventHandler(string Dir);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnCurrentArchiveEventHandler(string ArchiveFile);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnCurrentDirEventHandler(string Dir);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnCurrentFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnExtractBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnExtractEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);

    [ComVisible(false)]
    public delegate void IGZipXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnFileExistsEventHandler(string FileName, DateTime FileDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnRecurseDirEventHandler(string Directory);

    [ComVisible(false)]
    public delegate void IJarXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnClearDiskEventHandler(string Drive, string RequiredSpace, string FreeSpace, string TotalSpace, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnDiskSpanFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnInsertDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnRenameDupeFileEventHandler(string FileName, ref string NewFileName, ref bool Rename);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnReplaceFileEventHandler(string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace);
    [ComVisible(false)]
    public delegate void IJarXEvents_OnTmpFileMoveBeginEventHandler(string Archive, string TempFileName, ref bool Cancel);

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnRenameDupeFileEventHandler(string FileName, ref string NewFileName, ref bool Rename);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnReplaceFileEventHandler(string FileName, string NewFileName, DateTime OldDate, DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace);
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnTmpFileMoveBeginEventHandler(string Archive, string TempFileName, ref bool Cancel);

    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnBeginEventHandler(string Comment, int UncompressedSize, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnDeleteFileEventHandler(string Name, int TotalSourceSize, int FilesAdded);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnEndEventHandler(string Comment, bool Succeeded);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnErrorEventHandler(string Operation, string FileName, string Comment, int ErrorNum);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnExcludeFileEventHandler(string Name);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnFileScanStatusEventHandler(string FullName, int NewSize, string Status);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnGetNextCabinetEventHandler(object Sender, string CabFileName, int CabFileSequence, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnNonWriteableArchiveEventHandler(string ArcFileName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnRecurseDirEventHandler(string Name);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnRenameFileEventHandler(string Name, ref string NewName);
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnReplaceFileEventHandler(string Name, string NewName, DateTime Date, DateTime NewDate, string Comment, string NewComment, int Size, int NewSize, ref bool Replace);

    [ComVisible(false)]
    public delegate void IMakeSFXXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IMakeSFXXEvents_OnFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);

    [ComVisible(false)]
    public delegate void IRegArchiveXEvents_OnAssociationEventHandler(string Appname, ref bool Cancel);

    [ComVisible(false)]
    public delegate void ITarXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnRenameDupeFileEventHandler(string FileName, ref string NewFileName, ref bool Rename);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnReplaceFileEventHandler(string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace);
    [ComVisible(false)]
    public delegate void ITarXEvents_OnTmpFileMoveBeginEventHandler(string Archive, string TempFileName, ref bool Cancel);

    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnChangeDirEventHandler(string Dir);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnChangeSearchFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnMatchEventHandler(string FileName, int Offset);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnMatchInFileEventHandler(string SearchFile);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnNestedTarFileEventHandler(string FileName, ref bool doUnTar);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnSearchBeginEventHandler(string FileName, int Count, ref bool SearchThisFile);

    [ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);

    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnRecurseDirEventHandler(string Directory);

    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnAceXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnArcXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnArcXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnArcXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnArcXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnArcXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnArcXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnChangeArchiveEventHandler(string ArchiveName, int ArcType);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnNestedTarFileEventHandler(string FileName, ref bool doUnTar);
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnJarXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnLhaXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnLhaXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnLhaXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnLhaXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnLhaXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnLhaXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnRarXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnSFXXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnSFXXEvents_OnFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);

    [ComVisible(false)]
    public delegate void IUnTarXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnTarXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnTarXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnTarXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnTarXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnTarXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IUnZipXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IUnZooXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IUnZooXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IUnZooXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IUnZooXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IUnZooXEvents_OnFileExistsEventHandler(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IUnZooXEvents_OnRenameFileEventHandler(string FileName, ref string NewFileName);

    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnActivateEventHandler();
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnBeginEventHandler(string fileName, int count, ref bool cancel);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnChangeArchiveEventHandler(string archiveFile, ztvArcType archiveType);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnCorruptZipHeaderEventHandler(short headerType, ref bool cancel);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnDeactivateEventHandler();
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnElapsedTimeEventHandler(float elapsedTime);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnEndEventHandler(string fileName);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnErrorEventHandler(string fileName, string extendedMessage, string volumeName, int errorCode);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnGetPasswordEventHandler(string fileName, ref string password, ref bool tryAgain);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnGetZipFirstDiskEventHandler(ref bool cancel);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnGetZipLastDiskEventHandler(ref bool cancel);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnGetZipNextDiskEventHandler(string volumeName, ref bool cancel);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnNestedTarFileEventHandler(string fileName, ref bool process);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnNextVolumeEventHandler(ref string volumeName, int volumeId, bool exists, ref bool cancel);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnProgressEventHandler(short byteProgress, short fileProgress);
    [ComVisible(false)]
    public delegate void IZipCheckXEvents_OnStatusEventHandler(string message, bool visible);

    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnActivateEventHandler();
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnChangeEventHandler(string a, int b, int c);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnCorruptZipHeaderEventHandler(short HeadFlags, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnDeactivateEventHandler();
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnElapsedTimeEventHandler(float ElapsedTime);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnFoundEventHandler(string a, string b);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnGetZipFirstDiskEventHandler(ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnGetZipLastDiskEventHandler(ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipKeyXEvents_OnProgressEventHandler(short ProgressByFile, short ProgressByArchive);

    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnExtractBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnExtractEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnExtractFileExistsEventHandler(string FileName, ref string NewFileName, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnRemoveTempfileEventHandler(string FileName);

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnChangeDirEventHandler(string Dir);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnChangeSearchFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnGetPasswordEventHandler(string FileName, ref string Password, ref bool TryAgain);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnMatchEventHandler(string FileName, int Offset);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnMatchInFileEventHandler(string SearchFile);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnSearchBeginEventHandler(string FileName, int Count, ref bool SearchThisFile);

    [ComVisible(false)]
    public delegate void IZipSplitGlueXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipSplitGlueXEvents_OnFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IZipSplitGlueXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);

    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnClearDiskEventHandler(string Drive, string RequiredSpace, string FreeSpace, string TotalSpace, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnInsertDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnRenameDupeFileEventHandler(string FileName, ref string NewFileName, ref bool Rename);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnReplaceFileEventHandler(string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnSplitBeginEventHandler(string Archive, string TempFileName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler(string VolumeName, ref bool DeleteToRecycleBin);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnSplitNewVolumeEventHandler(int Index, string NewVolumeName);
    [ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler(string Archive, string TempFileName, ref bool Cancel);

    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnGetZipNextDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnInsertDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnNextVolumeEventHandler(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnReadFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnTotalsEventHandler(string UnpackSize, string PackSize, int Ratio, int NumFiles);

    [ComVisible(false)]
    public delegate void IZipXEvents_OnBeginEventHandler(string FileName, int Count, ref bool Extract);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnClearDiskEventHandler(string Drive, string RequiredSpace, string FreeSpace, string TotalSpace, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnDeleteFileEventHandler(string FileName, int Count, int MaxCount);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnDiskSpanFileExistsEventHandler(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnEndEventHandler(string FileName, bool CRC_PASS);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnErrorEventHandler(string FileName, string ExtendedMsg, string VolumeID, int ECode);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnExcludeFileEventHandler(string FileName);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnFileScanStatusEventHandler(string FileName, int FilesCount, string FilesSize);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnInsertDiskEventHandler(string VolumeName, ref bool Cancel);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnNonWriteableArchiveEventHandler(string ArchiveFile, ref bool WriteToFile);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnRecurseDirEventHandler(string Directory);
    [ComVisible(false)]
    public delegate void IZipXEvents_OnRenameDupeFileEventHandler(string FileName, ref string NewFileName, ref bool Rename);

}
