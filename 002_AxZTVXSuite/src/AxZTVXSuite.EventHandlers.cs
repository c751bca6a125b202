namespace AxZTVXSuite
{

    public delegate void IArc2ArcXEvents_OnCompressBeginEventHandler(object sender, IArc2ArcXEvents_OnCompressBeginEvent e);

    public delegate void IArc2ArcXEvents_OnCompressEndEventHandler(object sender, IArc2ArcXEvents_OnCompressEndEvent e);

    public delegate void IArc2ArcXEvents_OnElapsedTimeEventHandler(object sender, IArc2ArcXEvents_OnElapsedTimeEvent e);

    public delegate void IArc2ArcXEvents_OnErrorEventHandler(object sender, IArc2ArcXEvents_OnErrorEvent e);

    public delegate void IArc2ArcXEvents_OnExtractBeginEventHandler(object sender, IArc2ArcXEvents_OnExtractBeginEvent e);

    public delegate void IArc2ArcXEvents_OnExtractEndEventHandler(object sender, IArc2ArcXEvents_OnExtractEndEvent e);

    public delegate void IArc2ArcXEvents_OnFileExistsEventHandler(object sender, IArc2ArcXEvents_OnFileExistsEvent e);

    public delegate void IArc2ArcXEvents_OnGetPasswordEventHandler(object sender, IArc2ArcXEvents_OnGetPasswordEvent e);

    public delegate void IArc2ArcXEvents_OnIntegrityBeginEventHandler(object sender, IArc2ArcXEvents_OnIntegrityBeginEvent e);

    public delegate void IArc2ArcXEvents_OnIntegrityEndEventHandler(object sender, IArc2ArcXEvents_OnIntegrityEndEvent e);

    public delegate void IArc2ArcXEvents_OnIntegrityStatusEventHandler(object sender, IArc2ArcXEvents_OnIntegrityStatusEvent e);

    public delegate void IArc2ArcXEvents_OnNestedTarFileEventHandler(object sender, IArc2ArcXEvents_OnNestedTarFileEvent e);

    public delegate void IArc2ArcXEvents_OnNextVolumeEventHandler(object sender, IArc2ArcXEvents_OnNextVolumeEvent e);

    public delegate void IArc2ArcXEvents_OnProgressEventHandler(object sender, IArc2ArcXEvents_OnProgressEvent e);

    public delegate void IArc2ArcXEvents_OnRemoveTempfileEventHandler(object sender, IArc2ArcXEvents_OnRemoveTempfileEvent e);

    public delegate void IArchiveEditorXEvents_OnBatchSkipFileEventHandler(object sender, IArchiveEditorXEvents_OnBatchSkipFileEvent e);

    public delegate void IArchiveEditorXEvents_OnElapsedTimeEventHandler(object sender, IArchiveEditorXEvents_OnElapsedTimeEvent e);

    public delegate void IArchiveEditorXEvents_OnErrorEventHandler(object sender, IArchiveEditorXEvents_OnErrorEvent e);

    public delegate void IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler(object sender, IArchiveEditorXEvents_OnGetCompressedFileNameEvent e);

    public delegate void IArchiveSplitterXEvents_OnElapsedTimeEventHandler(object sender, IArchiveSplitterXEvents_OnElapsedTimeEvent e);

    public delegate void IArchiveSplitterXEvents_OnEndEventHandler(object sender, IArchiveSplitterXEvents_OnEndEvent e);

    public delegate void IArchiveSplitterXEvents_OnErrorEventHandler(object sender, IArchiveSplitterXEvents_OnErrorEvent e);

    public delegate void IArchiveSplitterXEvents_OnFileExistsEventHandler(object sender, IArchiveSplitterXEvents_OnFileExistsEvent e);

    public delegate void IArchiveSplitterXEvents_OnProgressEventHandler(object sender, IArchiveSplitterXEvents_OnProgressEvent e);

    public delegate void IArchiveSplitterXEvents_OnSplitDeleteVolumeEventHandler(object sender, IArchiveSplitterXEvents_OnSplitDeleteVolumeEvent e);

    public delegate void IArchiveSplitterXEvents_OnSplitNewVolumeEventHandler(object sender, IArchiveSplitterXEvents_OnSplitNewVolumeEvent e);

    public delegate void IBlakHoleXEvents_OnBeginEventHandler(object sender, IBlakHoleXEvents_OnBeginEvent e);

    public delegate void IBlakHoleXEvents_OnDeleteFileEventHandler(object sender, IBlakHoleXEvents_OnDeleteFileEvent e);

    public delegate void IBlakHoleXEvents_OnElapsedTimeEventHandler(object sender, IBlakHoleXEvents_OnElapsedTimeEvent e);

    public delegate void IBlakHoleXEvents_OnEndEventHandler(object sender, IBlakHoleXEvents_OnEndEvent e);

    public delegate void IBlakHoleXEvents_OnErrorEventHandler(object sender, IBlakHoleXEvents_OnErrorEvent e);

    public delegate void IBlakHoleXEvents_OnExcludeFileEventHandler(object sender, IBlakHoleXEvents_OnExcludeFileEvent e);

    public delegate void IBlakHoleXEvents_OnFileScanStatusEventHandler(object sender, IBlakHoleXEvents_OnFileScanStatusEvent e);

    public delegate void IBlakHoleXEvents_OnNonWriteableArchiveEventHandler(object sender, IBlakHoleXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IBlakHoleXEvents_OnProgressEventHandler(object sender, IBlakHoleXEvents_OnProgressEvent e);

    public delegate void IBlakHoleXEvents_OnReadEventHandler(object sender, IBlakHoleXEvents_OnReadEvent e);

    public delegate void IBlakHoleXEvents_OnRecurseDirEventHandler(object sender, IBlakHoleXEvents_OnRecurseDirEvent e);

    public delegate void IBlakHoleXEvents_OnRenameDupeFileEventHandler(object sender, IBlakHoleXEvents_OnRenameDupeFileEvent e);

    public delegate void IBlakHoleXEvents_OnReplaceFileEventHandler(object sender, IBlakHoleXEvents_OnReplaceFileEvent e);

    public delegate void IBlakHoleXEvents_OnTmpFileMoveBeginEventHandler(object sender, IBlakHoleXEvents_OnTmpFileMoveBeginEvent e);

    public delegate void IBlakHoleXEvents_OnTmpFileProgressEventHandler(object sender, IBlakHoleXEvents_OnTmpFileProgressEvent e);

    public delegate void IFileScanXEvents_OnFinishedEventHandler(object sender, IFileScanXEvents_OnFinishedEvent e);

    public delegate void IFileScanXEvents_OnListFoundFilesEventHandler(object sender, IFileScanXEvents_OnListFoundFilesEvent e);

    public delegate void IFileScanXEvents_OnRecurseDirEventHandler(object sender, IFileScanXEvents_OnRecurseDirEvent e);

    public delegate void IFileScanXEvents_OnRootDirChangeEventHandler(object sender, IFileScanXEvents_OnRootDirChangeEvent e);

    public delegate void IFileScanXEvents_OnScanFileEventHandler(object sender, IFileScanXEvents_OnScanFileEvent e);

    public delegate void IFindFileXEvents_OnChangeDirEventHandler(object sender, IFindFileXEvents_OnChangeDirEvent e);

    public delegate void IFindFileXEvents_OnCurrentArchiveEventHandler(object sender, IFindFileXEvents_OnCurrentArchiveEvent e);

    public delegate void IFindFileXEvents_OnCurrentDirEventHandler(object sender, IFindFileXEvents_OnCurrentDirEvent e);

    public delegate void IFindFileXEvents_OnCurrentFileEventHandler(object sender, IFindFileXEvents_OnCurrentFileEvent e);

    public delegate void IFindFileXEvents_OnElapsedTimeEventHandler(object sender, IFindFileXEvents_OnElapsedTimeEvent e);

    public delegate void IFindFileXEvents_OnErrorEventHandler(object sender, IFindFileXEvents_OnErrorEvent e);

    public delegate void IFindFileXEvents_OnExtractBeginEventHandler(object sender, IFindFileXEvents_OnExtractBeginEvent e);

    public delegate void IFindFileXEvents_OnExtractEndEventHandler(object sender, IFindFileXEvents_OnExtractEndEvent e);

    public delegate void IFindFileXEvents_OnGetPasswordEventHandler(object sender, IFindFileXEvents_OnGetPasswordEvent e);

    public delegate void IFindFileXEvents_OnGetZipFirstDiskEventHandler(object sender, IFindFileXEvents_OnGetZipFirstDiskEvent e);

    public delegate void IFindFileXEvents_OnGetZipLastDiskEventHandler(object sender, IFindFileXEvents_OnGetZipLastDiskEvent e);

    public delegate void IFindFileXEvents_OnGetZipNextDiskEventHandler(object sender, IFindFileXEvents_OnGetZipNextDiskEvent e);

    public delegate void IFindFileXEvents_OnProgressEventHandler(object sender, IFindFileXEvents_OnProgressEvent e);

    public delegate void IGZipXEvents_OnBeginEventHandler(object sender, IGZipXEvents_OnBeginEvent e);

    public delegate void IGZipXEvents_OnDeleteFileEventHandler(object sender, IGZipXEvents_OnDeleteFileEvent e);

    public delegate void IGZipXEvents_OnElapsedTimeEventHandler(object sender, IGZipXEvents_OnElapsedTimeEvent e);

    public delegate void IGZipXEvents_OnEndEventHandler(object sender, IGZipXEvents_OnEndEvent e);

    public delegate void IGZipXEvents_OnErrorEventHandler(object sender, IGZipXEvents_OnErrorEvent e);

    public delegate void IGZipXEvents_OnExcludeFileEventHandler(object sender, IGZipXEvents_OnExcludeFileEvent e);

    public delegate void IGZipXEvents_OnFileExistsEventHandler(object sender, IGZipXEvents_OnFileExistsEvent e);

    public delegate void IGZipXEvents_OnFileScanStatusEventHandler(object sender, IGZipXEvents_OnFileScanStatusEvent e);

    public delegate void IGZipXEvents_OnNonWriteableArchiveEventHandler(object sender, IGZipXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IGZipXEvents_OnProgressEventHandler(object sender, IGZipXEvents_OnProgressEvent e);

    public delegate void IGZipXEvents_OnReadEventHandler(object sender, IGZipXEvents_OnReadEvent e);

    public delegate void IGZipXEvents_OnRecurseDirEventHandler(object sender, IGZipXEvents_OnRecurseDirEvent e);

    public delegate void IJarXEvents_OnBeginEventHandler(object sender, IJarXEvents_OnBeginEvent e);

    public delegate void IJarXEvents_OnClearDiskEventHandler(object sender, IJarXEvents_OnClearDiskEvent e);

    public delegate void IJarXEvents_OnDeleteFileEventHandler(object sender, IJarXEvents_OnDeleteFileEvent e);

    public delegate void IJarXEvents_OnDiskInDrvErrEventHandler(object sender, IJarXEvents_OnDiskInDrvErrEvent e);

    public delegate void IJarXEvents_OnDiskSpanFileExistsEventHandler(object sender, IJarXEvents_OnDiskSpanFileExistsEvent e);

    public delegate void IJarXEvents_OnDiskWriteProtectErrEventHandler(object sender, IJarXEvents_OnDiskWriteProtectErrEvent e);

    public delegate void IJarXEvents_OnElapsedTimeEventHandler(object sender, IJarXEvents_OnElapsedTimeEvent e);

    public delegate void IJarXEvents_OnEndEventHandler(object sender, IJarXEvents_OnEndEvent e);

    public delegate void IJarXEvents_OnErrorEventHandler(object sender, IJarXEvents_OnErrorEvent e);

    public delegate void IJarXEvents_OnExcludeFileEventHandler(object sender, IJarXEvents_OnExcludeFileEvent e);

    public delegate void IJarXEvents_OnFileScanStatusEventHandler(object sender, IJarXEvents_OnFileScanStatusEvent e);

    public delegate void IJarXEvents_OnInsertDiskEventHandler(object sender, IJarXEvents_OnInsertDiskEvent e);

    public delegate void IJarXEvents_OnNonWriteableArchiveEventHandler(object sender, IJarXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IJarXEvents_OnProgressEventHandler(object sender, IJarXEvents_OnProgressEvent e);

    public delegate void IJarXEvents_OnReadEventHandler(object sender, IJarXEvents_OnReadEvent e);

    public delegate void IJarXEvents_OnRecurseDirEventHandler(object sender, IJarXEvents_OnRecurseDirEvent e);

    public delegate void IJarXEvents_OnRenameDupeFileEventHandler(object sender, IJarXEvents_OnRenameDupeFileEvent e);

    public delegate void IJarXEvents_OnReplaceFileEventHandler(object sender, IJarXEvents_OnReplaceFileEvent e);

    public delegate void IJarXEvents_OnTmpFileMoveBeginEventHandler(object sender, IJarXEvents_OnTmpFileMoveBeginEvent e);

    public delegate void IJarXEvents_OnTmpFileProgressEventHandler(object sender, IJarXEvents_OnTmpFileProgressEvent e);

    public delegate void ILhaXEvents_OnBeginEventHandler(object sender, ILhaXEvents_OnBeginEvent e);

    public delegate void ILhaXEvents_OnDeleteFileEventHandler(object sender, ILhaXEvents_OnDeleteFileEvent e);

    public delegate void ILhaXEvents_OnElapsedTimeEventHandler(object sender, ILhaXEvents_OnElapsedTimeEvent e);

    public delegate void ILhaXEvents_OnEndEventHandler(object sender, ILhaXEvents_OnEndEvent e);

    public delegate void ILhaXEvents_OnErrorEventHandler(object sender, ILhaXEvents_OnErrorEvent e);

    public delegate void ILhaXEvents_OnExcludeFileEventHandler(object sender, ILhaXEvents_OnExcludeFileEvent e);

    public delegate void ILhaXEvents_OnFileScanStatusEventHandler(object sender, ILhaXEvents_OnFileScanStatusEvent e);

    public delegate void ILhaXEvents_OnNonWriteableArchiveEventHandler(object sender, ILhaXEvents_OnNonWriteableArchiveEvent e);

    public delegate void ILhaXEvents_OnProgressEventHandler(object sender, ILhaXEvents_OnProgressEvent e);

    public delegate void ILhaXEvents_OnReadEventHandler(object sender, ILhaXEvents_OnReadEvent e);

    public delegate void ILhaXEvents_OnRecurseDirEventHandler(object sender, ILhaXEvents_OnRecurseDirEvent e);

    public delegate void ILhaXEvents_OnRenameDupeFileEventHandler(object sender, ILhaXEvents_OnRenameDupeFileEvent e);

    public delegate void ILhaXEvents_OnRenameFileEventHandler(object sender, ILhaXEvents_OnRenameFileEvent e);

    public delegate void ILhaXEvents_OnReplaceFileEventHandler(object sender, ILhaXEvents_OnReplaceFileEvent e);

    public delegate void ILhaXEvents_OnTmpFileMoveBeginEventHandler(object sender, ILhaXEvents_OnTmpFileMoveBeginEvent e);

    public delegate void ILhaXEvents_OnTmpFileProgressEventHandler(object sender, ILhaXEvents_OnTmpFileProgressEvent e);

    public delegate void IMakeCabXEvents_OnBeginEventHandler(object sender, IMakeCabXEvents_OnBeginEvent e);

    public delegate void IMakeCabXEvents_OnDeleteFileEventHandler(object sender, IMakeCabXEvents_OnDeleteFileEvent e);

    public delegate void IMakeCabXEvents_OnElapsedTimeEventHandler(object sender, IMakeCabXEvents_OnElapsedTimeEvent e);

    public delegate void IMakeCabXEvents_OnEndEventHandler(object sender, IMakeCabXEvents_OnEndEvent e);

    public delegate void IMakeCabXEvents_OnErrorEventHandler(object sender, IMakeCabXEvents_OnErrorEvent e);

    public delegate void IMakeCabXEvents_OnExcludeFileEventHandler(object sender, IMakeCabXEvents_OnExcludeFileEvent e);

    public delegate void IMakeCabXEvents_OnFileScanStatusEventHandler(object sender, IMakeCabXEvents_OnFileScanStatusEvent e);

    public delegate void IMakeCabXEvents_OnGetNextCabinetEventHandler(object sender, IMakeCabXEvents_OnGetNextCabinetEvent e);

    public delegate void IMakeCabXEvents_OnNonWriteableArchiveEventHandler(object sender, IMakeCabXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IMakeCabXEvents_OnProgressEventHandler(object sender, IMakeCabXEvents_OnProgressEvent e);

    public delegate void IMakeCabXEvents_OnReadEventHandler(object sender, IMakeCabXEvents_OnReadEvent e);

    public delegate void IMakeCabXEvents_OnRecurseDirEventHandler(object sender, IMakeCabXEvents_OnRecurseDirEvent e);

    public delegate void IMakeCabXEvents_OnRenameFileEventHandler(object sender, IMakeCabXEvents_OnRenameFileEvent e);

    public delegate void IMakeCabXEvents_OnReplaceFileEventHandler(object sender, IMakeCabXEvents_OnReplaceFileEvent e);

    public delegate void IMakeSFXXEvents_OnElapsedTimeEventHandler(object sender, IMakeSFXXEvents_OnElapsedTimeEvent e);

    public delegate void IMakeSFXXEvents_OnErrorEventHandler(object sender, IMakeSFXXEvents_OnErrorEvent e);

    public delegate void IMakeSFXXEvents_OnFileExistsEventHandler(object sender, IMakeSFXXEvents_OnFileExistsEvent e);

    public delegate void IRegArchiveXEvents_OnAssociationEventHandler(object sender, IRegArchiveXEvents_OnAssociationEvent e);

    public delegate void ITarXEvents_OnBeginEventHandler(object sender, ITarXEvents_OnBeginEvent e);

    public delegate void ITarXEvents_OnDeleteFileEventHandler(object sender, ITarXEvents_OnDeleteFileEvent e);

    public delegate void ITarXEvents_OnElapsedTimeEventHandler(object sender, ITarXEvents_OnElapsedTimeEvent e);

    public delegate void ITarXEvents_OnEndEventHandler(object sender, ITarXEvents_OnEndEvent e);

    public delegate void ITarXEvents_OnErrorEventHandler(object sender, ITarXEvents_OnErrorEvent e);

    public delegate void ITarXEvents_OnExcludeFileEventHandler(object sender, ITarXEvents_OnExcludeFileEvent e);

    public delegate void ITarXEvents_OnFileScanStatusEventHandler(object sender, ITarXEvents_OnFileScanStatusEvent e);

    public delegate void ITarXEvents_OnNonWriteableArchiveEventHandler(object sender, ITarXEvents_OnNonWriteableArchiveEvent e);

    public delegate void ITarXEvents_OnProgressEventHandler(object sender, ITarXEvents_OnProgressEvent e);

    public delegate void ITarXEvents_OnReadEventHandler(object sender, ITarXEvents_OnReadEvent e);

    public delegate void ITarXEvents_OnRecurseDirEventHandler(object sender, ITarXEvents_OnRecurseDirEvent e);

    public delegate void ITarXEvents_OnRenameDupeFileEventHandler(object sender, ITarXEvents_OnRenameDupeFileEvent e);

    public delegate void ITarXEvents_OnRenameFileEventHandler(object sender, ITarXEvents_OnRenameFileEvent e);

    public delegate void ITarXEvents_OnReplaceFileEventHandler(object sender, ITarXEvents_OnReplaceFileEvent e);

    public delegate void ITarXEvents_OnTmpFileMoveBeginEventHandler(object sender, ITarXEvents_OnTmpFileMoveBeginEvent e);

    public delegate void ITarXEvents_OnTmpFileProgressEventHandler(object sender, ITarXEvents_OnTmpFileProgressEvent e);

    public delegate void ITurboSearchXEvents_OnChangeDirEventHandler(object sender, ITurboSearchXEvents_OnChangeDirEvent e);

    public delegate void ITurboSearchXEvents_OnChangeSearchFileEventHandler(object sender, ITurboSearchXEvents_OnChangeSearchFileEvent e);

    public delegate void ITurboSearchXEvents_OnElapsedTimeEventHandler(object sender, ITurboSearchXEvents_OnElapsedTimeEvent e);

    public delegate void ITurboSearchXEvents_OnErrorEventHandler(object sender, ITurboSearchXEvents_OnErrorEvent e);

    public delegate void ITurboSearchXEvents_OnExcludeFileEventHandler(object sender, ITurboSearchXEvents_OnExcludeFileEvent e);

    public delegate void ITurboSearchXEvents_OnFinishEventHandler(object sender, ITurboSearchXEvents_OnFinishEvent e);

    public delegate void ITurboSearchXEvents_OnGetPasswordEventHandler(object sender, ITurboSearchXEvents_OnGetPasswordEvent e);

    public delegate void ITurboSearchXEvents_OnGetZipFirstDiskEventHandler(object sender, ITurboSearchXEvents_OnGetZipFirstDiskEvent e);

    public delegate void ITurboSearchXEvents_OnGetZipLastDiskEventHandler(object sender, ITurboSearchXEvents_OnGetZipLastDiskEvent e);

    public delegate void ITurboSearchXEvents_OnGetZipNextDiskEventHandler(object sender, ITurboSearchXEvents_OnGetZipNextDiskEvent e);

    public delegate void ITurboSearchXEvents_OnMatchEventHandler(object sender, ITurboSearchXEvents_OnMatchEvent e);

    public delegate void ITurboSearchXEvents_OnMatchInFileEventHandler(object sender, ITurboSearchXEvents_OnMatchInFileEvent e);

    public delegate void ITurboSearchXEvents_OnNestedTarFileEventHandler(object sender, ITurboSearchXEvents_OnNestedTarFileEvent e);

    public delegate void ITurboSearchXEvents_OnNextVolumeEventHandler(object sender, ITurboSearchXEvents_OnNextVolumeEvent e);

    public delegate void ITurboSearchXEvents_OnProgressEventHandler(object sender, ITurboSearchXEvents_OnProgressEvent e);

    public delegate void ITurboSearchXEvents_OnSearchBeginEventHandler(object sender, ITurboSearchXEvents_OnSearchBeginEvent e);

    public delegate void ITurboSearchXEvents_OnSearchEndEventHandler(object sender, ITurboSearchXEvents_OnSearchEndEvent e);

    public delegate void IUUDecodeXEvents_OnBeginEventHandler(object sender, IUUDecodeXEvents_OnBeginEvent e);

    public delegate void IUUDecodeXEvents_OnElapsedTimeEventHandler(object sender, IUUDecodeXEvents_OnElapsedTimeEvent e);

    public delegate void IUUDecodeXEvents_OnEndEventHandler(object sender, IUUDecodeXEvents_OnEndEvent e);

    public delegate void IUUDecodeXEvents_OnErrorEventHandler(object sender, IUUDecodeXEvents_OnErrorEvent e);

    public delegate void IUUDecodeXEvents_OnFileExistsEventHandler(object sender, IUUDecodeXEvents_OnFileExistsEvent e);

    public delegate void IUUDecodeXEvents_OnNextVolumeEventHandler(object sender, IUUDecodeXEvents_OnNextVolumeEvent e);

    public delegate void IUUDecodeXEvents_OnProgressEventHandler(object sender, IUUDecodeXEvents_OnProgressEvent e);

    public delegate void IUUEncodeXEvents_OnBeginEventHandler(object sender, IUUEncodeXEvents_OnBeginEvent e);

    public delegate void IUUEncodeXEvents_OnDeleteFileEventHandler(object sender, IUUEncodeXEvents_OnDeleteFileEvent e);

    public delegate void IUUEncodeXEvents_OnElapsedTimeEventHandler(object sender, IUUEncodeXEvents_OnElapsedTimeEvent e);

    public delegate void IUUEncodeXEvents_OnEndEventHandler(object sender, IUUEncodeXEvents_OnEndEvent e);

    public delegate void IUUEncodeXEvents_OnErrorEventHandler(object sender, IUUEncodeXEvents_OnErrorEvent e);

    public delegate void IUUEncodeXEvents_OnFileExistsEventHandler(object sender, IUUEncodeXEvents_OnFileExistsEvent e);

    public delegate void IUUEncodeXEvents_OnFileScanStatusEventHandler(object sender, IUUEncodeXEvents_OnFileScanStatusEvent e);

    public delegate void IUUEncodeXEvents_OnNonWriteableArchiveEventHandler(object sender, IUUEncodeXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IUUEncodeXEvents_OnProgressEventHandler(object sender, IUUEncodeXEvents_OnProgressEvent e);

    public delegate void IUUEncodeXEvents_OnRecurseDirEventHandler(object sender, IUUEncodeXEvents_OnRecurseDirEvent e);

    public delegate void IUnAceXEvents_OnBeginEventHandler(object sender, IUnAceXEvents_OnBeginEvent e);

    public delegate void IUnAceXEvents_OnElapsedTimeEventHandler(object sender, IUnAceXEvents_OnElapsedTimeEvent e);

    public delegate void IUnAceXEvents_OnEndEventHandler(object sender, IUnAceXEvents_OnEndEvent e);

    public delegate void IUnAceXEvents_OnErrorEventHandler(object sender, IUnAceXEvents_OnErrorEvent e);

    public delegate void IUnAceXEvents_OnExcludeFileEventHandler(object sender, IUnAceXEvents_OnExcludeFileEvent e);

    public delegate void IUnAceXEvents_OnFileExistsEventHandler(object sender, IUnAceXEvents_OnFileExistsEvent e);

    public delegate void IUnAceXEvents_OnGetPasswordEventHandler(object sender, IUnAceXEvents_OnGetPasswordEvent e);

    public delegate void IUnAceXEvents_OnNextVolumeEventHandler(object sender, IUnAceXEvents_OnNextVolumeEvent e);

    public delegate void IUnAceXEvents_OnProgressEventHandler(object sender, IUnAceXEvents_OnProgressEvent e);

    public delegate void IUnAceXEvents_OnRenameFileEventHandler(object sender, IUnAceXEvents_OnRenameFileEvent e);

    public delegate void IUnArcXEvents_OnBeginEventHandler(object sender, IUnArcXEvents_OnBeginEvent e);

    public delegate void IUnArcXEvents_OnElapsedTimeEventHandler(object sender, IUnArcXEvents_OnElapsedTimeEvent e);

    public delegate void IUnArcXEvents_OnEndEventHandler(object sender, IUnArcXEvents_OnEndEvent e);

    public delegate void IUnArcXEvents_OnErrorEventHandler(object sender, IUnArcXEvents_OnErrorEvent e);

    public delegate void IUnArcXEvents_OnExcludeFileEventHandler(object sender, IUnArcXEvents_OnExcludeFileEvent e);

    public delegate void IUnArcXEvents_OnFileExistsEventHandler(object sender, IUnArcXEvents_OnFileExistsEvent e);

    public delegate void IUnArcXEvents_OnProgressEventHandler(object sender, IUnArcXEvents_OnProgressEvent e);

    public delegate void IUnArcXEvents_OnRenameFileEventHandler(object sender, IUnArcXEvents_OnRenameFileEvent e);

    public delegate void IUnArjXEvents_OnBeginEventHandler(object sender, IUnArjXEvents_OnBeginEvent e);

    public delegate void IUnArjXEvents_OnElapsedTimeEventHandler(object sender, IUnArjXEvents_OnElapsedTimeEvent e);

    public delegate void IUnArjXEvents_OnEndEventHandler(object sender, IUnArjXEvents_OnEndEvent e);

    public delegate void IUnArjXEvents_OnErrorEventHandler(object sender, IUnArjXEvents_OnErrorEvent e);

    public delegate void IUnArjXEvents_OnExcludeFileEventHandler(object sender, IUnArjXEvents_OnExcludeFileEvent e);

    public delegate void IUnArjXEvents_OnFileExistsEventHandler(object sender, IUnArjXEvents_OnFileExistsEvent e);

    public delegate void IUnArjXEvents_OnGetPasswordEventHandler(object sender, IUnArjXEvents_OnGetPasswordEvent e);

    public delegate void IUnArjXEvents_OnNextVolumeEventHandler(object sender, IUnArjXEvents_OnNextVolumeEvent e);

    public delegate void IUnArjXEvents_OnProgressEventHandler(object sender, IUnArjXEvents_OnProgressEvent e);

    public delegate void IUnArjXEvents_OnRenameFileEventHandler(object sender, IUnArjXEvents_OnRenameFileEvent e);

    public delegate void IUnBhXEvents_OnBeginEventHandler(object sender, IUnBhXEvents_OnBeginEvent e);

    public delegate void IUnBhXEvents_OnElapsedTimeEventHandler(object sender, IUnBhXEvents_OnElapsedTimeEvent e);

    public delegate void IUnBhXEvents_OnEndEventHandler(object sender, IUnBhXEvents_OnEndEvent e);

    public delegate void IUnBhXEvents_OnErrorEventHandler(object sender, IUnBhXEvents_OnErrorEvent e);

    public delegate void IUnBhXEvents_OnExcludeFileEventHandler(object sender, IUnBhXEvents_OnExcludeFileEvent e);

    public delegate void IUnBhXEvents_OnFileExistsEventHandler(object sender, IUnBhXEvents_OnFileExistsEvent e);

    public delegate void IUnBhXEvents_OnGetPasswordEventHandler(object sender, IUnBhXEvents_OnGetPasswordEvent e);

    public delegate void IUnBhXEvents_OnProgressEventHandler(object sender, IUnBhXEvents_OnProgressEvent e);

    public delegate void IUnBhXEvents_OnRenameFileEventHandler(object sender, IUnBhXEvents_OnRenameFileEvent e);

    public delegate void IUnCabXEvents_OnBeginEventHandler(object sender, IUnCabXEvents_OnBeginEvent e);

    public delegate void IUnCabXEvents_OnElapsedTimeEventHandler(object sender, IUnCabXEvents_OnElapsedTimeEvent e);

    public delegate void IUnCabXEvents_OnEndEventHandler(object sender, IUnCabXEvents_OnEndEvent e);

    public delegate void IUnCabXEvents_OnErrorEventHandler(object sender, IUnCabXEvents_OnErrorEvent e);

    public delegate void IUnCabXEvents_OnExcludeFileEventHandler(object sender, IUnCabXEvents_OnExcludeFileEvent e);

    public delegate void IUnCabXEvents_OnFileExistsEventHandler(object sender, IUnCabXEvents_OnFileExistsEvent e);

    public delegate void IUnCabXEvents_OnNextVolumeEventHandler(object sender, IUnCabXEvents_OnNextVolumeEvent e);

    public delegate void IUnCabXEvents_OnProgressEventHandler(object sender, IUnCabXEvents_OnProgressEvent e);

    public delegate void IUnCabXEvents_OnRenameFileEventHandler(object sender, IUnCabXEvents_OnRenameFileEvent e);

    public delegate void IUnGZipXEvents_OnBeginEventHandler(object sender, IUnGZipXEvents_OnBeginEvent e);

    public delegate void IUnGZipXEvents_OnChangeArchiveEventHandler(object sender, IUnGZipXEvents_OnChangeArchiveEvent e);

    public delegate void IUnGZipXEvents_OnElapsedTimeEventHandler(object sender, IUnGZipXEvents_OnElapsedTimeEvent e);

    public delegate void IUnGZipXEvents_OnEndEventHandler(object sender, IUnGZipXEvents_OnEndEvent e);

    public delegate void IUnGZipXEvents_OnErrorEventHandler(object sender, IUnGZipXEvents_OnErrorEvent e);

    public delegate void IUnGZipXEvents_OnExcludeFileEventHandler(object sender, IUnGZipXEvents_OnExcludeFileEvent e);

    public delegate void IUnGZipXEvents_OnFileExistsEventHandler(object sender, IUnGZipXEvents_OnFileExistsEvent e);

    public delegate void IUnGZipXEvents_OnNestedTarFileEventHandler(object sender, IUnGZipXEvents_OnNestedTarFileEvent e);

    public delegate void IUnGZipXEvents_OnProgressEventHandler(object sender, IUnGZipXEvents_OnProgressEvent e);

    public delegate void IUnGZipXEvents_OnRenameFileEventHandler(object sender, IUnGZipXEvents_OnRenameFileEvent e);

    public delegate void IUnJarXEvents_OnBeginEventHandler(object sender, IUnJarXEvents_OnBeginEvent e);

    public delegate void IUnJarXEvents_OnCorruptZipHeaderEventHandler(object sender, IUnJarXEvents_OnCorruptZipHeaderEvent e);

    public delegate void IUnJarXEvents_OnElapsedTimeEventHandler(object sender, IUnJarXEvents_OnElapsedTimeEvent e);

    public delegate void IUnJarXEvents_OnEndEventHandler(object sender, IUnJarXEvents_OnEndEvent e);

    public delegate void IUnJarXEvents_OnErrorEventHandler(object sender, IUnJarXEvents_OnErrorEvent e);

    public delegate void IUnJarXEvents_OnExcludeFileEventHandler(object sender, IUnJarXEvents_OnExcludeFileEvent e);

    public delegate void IUnJarXEvents_OnFileExistsEventHandler(object sender, IUnJarXEvents_OnFileExistsEvent e);

    public delegate void IUnJarXEvents_OnGetPasswordEventHandler(object sender, IUnJarXEvents_OnGetPasswordEvent e);

    public delegate void IUnJarXEvents_OnGetZipFirstDiskEventHandler(object sender, IUnJarXEvents_OnGetZipFirstDiskEvent e);

    public delegate void IUnJarXEvents_OnGetZipLastDiskEventHandler(object sender, IUnJarXEvents_OnGetZipLastDiskEvent e);

    public delegate void IUnJarXEvents_OnGetZipNextDiskEventHandler(object sender, IUnJarXEvents_OnGetZipNextDiskEvent e);

    public delegate void IUnJarXEvents_OnNextVolumeEventHandler(object sender, IUnJarXEvents_OnNextVolumeEvent e);

    public delegate void IUnJarXEvents_OnProgressEventHandler(object sender, IUnJarXEvents_OnProgressEvent e);

    public delegate void IUnJarXEvents_OnRenameFileEventHandler(object sender, IUnJarXEvents_OnRenameFileEvent e);

    public delegate void IUnLhaXEvents_OnBeginEventHandler(object sender, IUnLhaXEvents_OnBeginEvent e);

    public delegate void IUnLhaXEvents_OnElapsedTimeEventHandler(object sender, IUnLhaXEvents_OnElapsedTimeEvent e);

    public delegate void IUnLhaXEvents_OnEndEventHandler(object sender, IUnLhaXEvents_OnEndEvent e);

    public delegate void IUnLhaXEvents_OnErrorEventHandler(object sender, IUnLhaXEvents_OnErrorEvent e);

    public delegate void IUnLhaXEvents_OnExcludeFileEventHandler(object sender, IUnLhaXEvents_OnExcludeFileEvent e);

    public delegate void IUnLhaXEvents_OnFileExistsEventHandler(object sender, IUnLhaXEvents_OnFileExistsEvent e);

    public delegate void IUnLhaXEvents_OnProgressEventHandler(object sender, IUnLhaXEvents_OnProgressEvent e);

    public delegate void IUnLhaXEvents_OnRenameFileEventHandler(object sender, IUnLhaXEvents_OnRenameFileEvent e);

    public delegate void IUnRarXEvents_OnBeginEventHandler(object sender, IUnRarXEvents_OnBeginEvent e);

    public delegate void IUnRarXEvents_OnElapsedTimeEventHandler(object sender, IUnRarXEvents_OnElapsedTimeEvent e);

    public delegate void IUnRarXEvents_OnEndEventHandler(object sender, IUnRarXEvents_OnEndEvent e);

    public delegate void IUnRarXEvents_OnErrorEventHandler(object sender, IUnRarXEvents_OnErrorEvent e);

    public delegate void IUnRarXEvents_OnExcludeFileEventHandler(object sender, IUnRarXEvents_OnExcludeFileEvent e);

    public delegate void IUnRarXEvents_OnFileExistsEventHandler(object sender, IUnRarXEvents_OnFileExistsEvent e);

    public delegate void IUnRarXEvents_OnGetPasswordEventHandler(object sender, IUnRarXEvents_OnGetPasswordEvent e);

    public delegate void IUnRarXEvents_OnNextVolumeEventHandler(object sender, IUnRarXEvents_OnNextVolumeEvent e);

    public delegate void IUnRarXEvents_OnProgressEventHandler(object sender, IUnRarXEvents_OnProgressEvent e);

    public delegate void IUnRarXEvents_OnRenameFileEventHandler(object sender, IUnRarXEvents_OnRenameFileEvent e);

    public delegate void IUnSFXXEvents_OnElapsedTimeEventHandler(object sender, IUnSFXXEvents_OnElapsedTimeEvent e);

    public delegate void IUnSFXXEvents_OnErrorEventHandler(object sender, IUnSFXXEvents_OnErrorEvent e);

    public delegate void IUnSFXXEvents_OnFileExistsEventHandler(object sender, IUnSFXXEvents_OnFileExistsEvent e);

    public delegate void IUnTarXEvents_OnBeginEventHandler(object sender, IUnTarXEvents_OnBeginEvent e);

    public delegate void IUnTarXEvents_OnElapsedTimeEventHandler(object sender, IUnTarXEvents_OnElapsedTimeEvent e);

    public delegate void IUnTarXEvents_OnEndEventHandler(object sender, IUnTarXEvents_OnEndEvent e);

    public delegate void IUnTarXEvents_OnErrorEventHandler(object sender, IUnTarXEvents_OnErrorEvent e);

    public delegate void IUnTarXEvents_OnExcludeFileEventHandler(object sender, IUnTarXEvents_OnExcludeFileEvent e);

    public delegate void IUnTarXEvents_OnFileExistsEventHandler(object sender, IUnTarXEvents_OnFileExistsEvent e);

    public delegate void IUnTarXEvents_OnProgressEventHandler(object sender, IUnTarXEvents_OnProgressEvent e);

    public delegate void IUnTarXEvents_OnRenameFileEventHandler(object sender, IUnTarXEvents_OnRenameFileEvent e);

    public delegate void IUnZipXEvents_OnBeginEventHandler(object sender, IUnZipXEvents_OnBeginEvent e);

    public delegate void IUnZipXEvents_OnCorruptZipHeaderEventHandler(object sender, IUnZipXEvents_OnCorruptZipHeaderEvent e);

    public delegate void IUnZipXEvents_OnElapsedTimeEventHandler(object sender, IUnZipXEvents_OnElapsedTimeEvent e);

    public delegate void IUnZipXEvents_OnEndEventHandler(object sender, IUnZipXEvents_OnEndEvent e);

    public delegate void IUnZipXEvents_OnErrorEventHandler(object sender, IUnZipXEvents_OnErrorEvent e);

    public delegate void IUnZipXEvents_OnExcludeFileEventHandler(object sender, IUnZipXEvents_OnExcludeFileEvent e);

    public delegate void IUnZipXEvents_OnFileExistsEventHandler(object sender, IUnZipXEvents_OnFileExistsEvent e);

    public delegate void IUnZipXEvents_OnGetPasswordEventHandler(object sender, IUnZipXEvents_OnGetPasswordEvent e);

    public delegate void IUnZipXEvents_OnGetZipFirstDiskEventHandler(object sender, IUnZipXEvents_OnGetZipFirstDiskEvent e);

    public delegate void IUnZipXEvents_OnGetZipLastDiskEventHandler(object sender, IUnZipXEvents_OnGetZipLastDiskEvent e);

    public delegate void IUnZipXEvents_OnGetZipNextDiskEventHandler(object sender, IUnZipXEvents_OnGetZipNextDiskEvent e);

    public delegate void IUnZipXEvents_OnNextVolumeEventHandler(object sender, IUnZipXEvents_OnNextVolumeEvent e);

    public delegate void IUnZipXEvents_OnProgressEventHandler(object sender, IUnZipXEvents_OnProgressEvent e);

    public delegate void IUnZipXEvents_OnRenameFileEventHandler(object sender, IUnZipXEvents_OnRenameFileEvent e);

    public delegate void IUnZooXEvents_OnBeginEventHandler(object sender, IUnZooXEvents_OnBeginEvent e);

    public delegate void IUnZooXEvents_OnElapsedTimeEventHandler(object sender, IUnZooXEvents_OnElapsedTimeEvent e);

    public delegate void IUnZooXEvents_OnEndEventHandler(object sender, IUnZooXEvents_OnEndEvent e);

    public delegate void IUnZooXEvents_OnErrorEventHandler(object sender, IUnZooXEvents_OnErrorEvent e);

    public delegate void IUnZooXEvents_OnExcludeFileEventHandler(object sender, IUnZooXEvents_OnExcludeFileEvent e);

    public delegate void IUnZooXEvents_OnFileExistsEventHandler(object sender, IUnZooXEvents_OnFileExistsEvent e);

    public delegate void IUnZooXEvents_OnProgressEventHandler(object sender, IUnZooXEvents_OnProgressEvent e);

    public delegate void IUnZooXEvents_OnRenameFileEventHandler(object sender, IUnZooXEvents_OnRenameFileEvent e);

    public delegate void IZipCheckXEvents_OnBeginEventHandler(object sender, IZipCheckXEvents_OnBeginEvent e);

    public delegate void IZipCheckXEvents_OnChangeArchiveEventHandler(object sender, IZipCheckXEvents_OnChangeArchiveEvent e);

    public delegate void IZipCheckXEvents_OnCorruptZipHeaderEventHandler(object sender, IZipCheckXEvents_OnCorruptZipHeaderEvent e);

    public delegate void IZipCheckXEvents_OnElapsedTimeEventHandler(object sender, IZipCheckXEvents_OnElapsedTimeEvent e);

    public delegate void IZipCheckXEvents_OnEndEventHandler(object sender, IZipCheckXEvents_OnEndEvent e);

    public delegate void IZipCheckXEvents_OnErrorEventHandler(object sender, IZipCheckXEvents_OnErrorEvent e);

    public delegate void IZipCheckXEvents_OnGetPasswordEventHandler(object sender, IZipCheckXEvents_OnGetPasswordEvent e);

    public delegate void IZipCheckXEvents_OnGetZipFirstDiskEventHandler(object sender, IZipCheckXEvents_OnGetZipFirstDiskEvent e);

    public delegate void IZipCheckXEvents_OnGetZipLastDiskEventHandler(object sender, IZipCheckXEvents_OnGetZipLastDiskEvent e);

    public delegate void IZipCheckXEvents_OnGetZipNextDiskEventHandler(object sender, IZipCheckXEvents_OnGetZipNextDiskEvent e);

    public delegate void IZipCheckXEvents_OnNestedTarFileEventHandler(object sender, IZipCheckXEvents_OnNestedTarFileEvent e);

    public delegate void IZipCheckXEvents_OnNextVolumeEventHandler(object sender, IZipCheckXEvents_OnNextVolumeEvent e);

    public delegate void IZipCheckXEvents_OnProgressEventHandler(object sender, IZipCheckXEvents_OnProgressEvent e);

    public delegate void IZipCheckXEvents_OnStatusEventHandler(object sender, IZipCheckXEvents_OnStatusEvent e);

    public delegate void IZipRunXEvents_OnElapsedTimeEventHandler(object sender, IZipRunXEvents_OnElapsedTimeEvent e);

    public delegate void IZipRunXEvents_OnErrorEventHandler(object sender, IZipRunXEvents_OnErrorEvent e);

    public delegate void IZipRunXEvents_OnExtractBeginEventHandler(object sender, IZipRunXEvents_OnExtractBeginEvent e);

    public delegate void IZipRunXEvents_OnExtractEndEventHandler(object sender, IZipRunXEvents_OnExtractEndEvent e);

    public delegate void IZipRunXEvents_OnExtractFileExistsEventHandler(object sender, IZipRunXEvents_OnExtractFileExistsEvent e);

    public delegate void IZipRunXEvents_OnExtractProgressEventHandler(object sender, IZipRunXEvents_OnExtractProgressEvent e);

    public delegate void IZipRunXEvents_OnGetPasswordEventHandler(object sender, IZipRunXEvents_OnGetPasswordEvent e);

    public delegate void IZipRunXEvents_OnNextVolumeEventHandler(object sender, IZipRunXEvents_OnNextVolumeEvent e);

    public delegate void IZipRunXEvents_OnRemoveTempfileEventHandler(object sender, IZipRunXEvents_OnRemoveTempfileEvent e);

    public delegate void IZipSearchXEvents_OnChangeDirEventHandler(object sender, IZipSearchXEvents_OnChangeDirEvent e);

    public delegate void IZipSearchXEvents_OnChangeSearchFileEventHandler(object sender, IZipSearchXEvents_OnChangeSearchFileEvent e);

    public delegate void IZipSearchXEvents_OnElapsedTimeEventHandler(object sender, IZipSearchXEvents_OnElapsedTimeEvent e);

    public delegate void IZipSearchXEvents_OnErrorEventHandler(object sender, IZipSearchXEvents_OnErrorEvent e);

    public delegate void IZipSearchXEvents_OnExcludeFileEventHandler(object sender, IZipSearchXEvents_OnExcludeFileEvent e);

    public delegate void IZipSearchXEvents_OnFinishEventHandler(object sender, IZipSearchXEvents_OnFinishEvent e);

    public delegate void IZipSearchXEvents_OnGetPasswordEventHandler(object sender, IZipSearchXEvents_OnGetPasswordEvent e);

    public delegate void IZipSearchXEvents_OnGetZipFirstDiskEventHandler(object sender, IZipSearchXEvents_OnGetZipFirstDiskEvent e);

    public delegate void IZipSearchXEvents_OnGetZipLastDiskEventHandler(object sender, IZipSearchXEvents_OnGetZipLastDiskEvent e);

    public delegate void IZipSearchXEvents_OnGetZipNextDiskEventHandler(object sender, IZipSearchXEvents_OnGetZipNextDiskEvent e);

    public delegate void IZipSearchXEvents_OnMatchEventHandler(object sender, IZipSearchXEvents_OnMatchEvent e);

    public delegate void IZipSearchXEvents_OnMatchInFileEventHandler(object sender, IZipSearchXEvents_OnMatchInFileEvent e);

    public delegate void IZipSearchXEvents_OnNextVolumeEventHandler(object sender, IZipSearchXEvents_OnNextVolumeEvent e);

    public delegate void IZipSearchXEvents_OnProgressEventHandler(object sender, IZipSearchXEvents_OnProgressEvent e);

    public delegate void IZipSearchXEvents_OnSearchBeginEventHandler(object sender, IZipSearchXEvents_OnSearchBeginEvent e);

    public delegate void IZipSearchXEvents_OnSearchEndEventHandler(object sender, IZipSearchXEvents_OnSearchEndEvent e);

    public delegate void IZipSplitGlueXEvents_OnElapsedTimeEventHandler(object sender, IZipSplitGlueXEvents_OnElapsedTimeEvent e);

    public delegate void IZipSplitGlueXEvents_OnErrorEventHandler(object sender, IZipSplitGlueXEvents_OnErrorEvent e);

    public delegate void IZipSplitGlueXEvents_OnFileExistsEventHandler(object sender, IZipSplitGlueXEvents_OnFileExistsEvent e);

    public delegate void IZipSplitGlueXEvents_OnGetFileCountEventHandler(object sender, IZipSplitGlueXEvents_OnGetFileCountEvent e);

    public delegate void IZipSplitGlueXEvents_OnNextVolumeEventHandler(object sender, IZipSplitGlueXEvents_OnNextVolumeEvent e);

    public delegate void IZipSplitterXEvents_OnBeginEventHandler(object sender, IZipSplitterXEvents_OnBeginEvent e);

    public delegate void IZipSplitterXEvents_OnClearDiskEventHandler(object sender, IZipSplitterXEvents_OnClearDiskEvent e);

    public delegate void IZipSplitterXEvents_OnDeleteFileEventHandler(object sender, IZipSplitterXEvents_OnDeleteFileEvent e);

    public delegate void IZipSplitterXEvents_OnDiskInDrvErrEventHandler(object sender, IZipSplitterXEvents_OnDiskInDrvErrEvent e);

    public delegate void IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler(object sender, IZipSplitterXEvents_OnDiskSpanFileExistsEvent e);

    public delegate void IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler(object sender, IZipSplitterXEvents_OnDiskWriteProtectErrEvent e);

    public delegate void IZipSplitterXEvents_OnElapsedTimeEventHandler(object sender, IZipSplitterXEvents_OnElapsedTimeEvent e);

    public delegate void IZipSplitterXEvents_OnEndEventHandler(object sender, IZipSplitterXEvents_OnEndEvent e);

    public delegate void IZipSplitterXEvents_OnErrorEventHandler(object sender, IZipSplitterXEvents_OnErrorEvent e);

    public delegate void IZipSplitterXEvents_OnExcludeFileEventHandler(object sender, IZipSplitterXEvents_OnExcludeFileEvent e);

    public delegate void IZipSplitterXEvents_OnFileScanStatusEventHandler(object sender, IZipSplitterXEvents_OnFileScanStatusEvent e);

    public delegate void IZipSplitterXEvents_OnInsertDiskEventHandler(object sender, IZipSplitterXEvents_OnInsertDiskEvent e);

    public delegate void IZipSplitterXEvents_OnNextVolumeEventHandler(object sender, IZipSplitterXEvents_OnNextVolumeEvent e);

    public delegate void IZipSplitterXEvents_OnNonWriteableArchiveEventHandler(object sender, IZipSplitterXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IZipSplitterXEvents_OnProgressEventHandler(object sender, IZipSplitterXEvents_OnProgressEvent e);

    public delegate void IZipSplitterXEvents_OnReadEventHandler(object sender, IZipSplitterXEvents_OnReadEvent e);

    public delegate void IZipSplitterXEvents_OnRecurseDirEventHandler(object sender, IZipSplitterXEvents_OnRecurseDirEvent e);

    public delegate void IZipSplitterXEvents_OnRenameDupeFileEventHandler(object sender, IZipSplitterXEvents_OnRenameDupeFileEvent e);

    public delegate void IZipSplitterXEvents_OnReplaceFileEventHandler(object sender, IZipSplitterXEvents_OnReplaceFileEvent e);

    public delegate void IZipSplitterXEvents_OnSplitBeginEventHandler(object sender, IZipSplitterXEvents_OnSplitBeginEvent e);

    public delegate void IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler(object sender, IZipSplitterXEvents_OnSplitDeleteVolumeEvent e);

    public delegate void IZipSplitterXEvents_OnSplitEndEventHandler(object sender, IZipSplitterXEvents_OnSplitEndEvent e);

    public delegate void IZipSplitterXEvents_OnSplitNewVolumeEventHandler(object sender, IZipSplitterXEvents_OnSplitNewVolumeEvent e);

    public delegate void IZipSplitterXEvents_OnSplitProgressEventHandler(object sender, IZipSplitterXEvents_OnSplitProgressEvent e);

    public delegate void IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler(object sender, IZipSplitterXEvents_OnTmpFileMoveBeginEvent e);

    public delegate void IZipTVXEvents_OnCorruptZipHeaderEventHandler(object sender, IZipTVXEvents_OnCorruptZipHeaderEvent e);

    public delegate void IZipTVXEvents_OnElapsedTimeEventHandler(object sender, IZipTVXEvents_OnElapsedTimeEvent e);

    public delegate void IZipTVXEvents_OnErrorEventHandler(object sender, IZipTVXEvents_OnErrorEvent e);

    public delegate void IZipTVXEvents_OnExcludeFileEventHandler(object sender, IZipTVXEvents_OnExcludeFileEvent e);

    public delegate void IZipTVXEvents_OnGetZipFirstDiskEventHandler(object sender, IZipTVXEvents_OnGetZipFirstDiskEvent e);

    public delegate void IZipTVXEvents_OnGetZipLastDiskEventHandler(object sender, IZipTVXEvents_OnGetZipLastDiskEvent e);

    public delegate void IZipTVXEvents_OnGetZipNextDiskEventHandler(object sender, IZipTVXEvents_OnGetZipNextDiskEvent e);

    public delegate void IZipTVXEvents_OnInsertDiskEventHandler(object sender, IZipTVXEvents_OnInsertDiskEvent e);

    public delegate void IZipTVXEvents_OnNextVolumeEventHandler(object sender, IZipTVXEvents_OnNextVolumeEvent e);

    public delegate void IZipTVXEvents_OnReadEventHandler(object sender, IZipTVXEvents_OnReadEvent e);

    public delegate void IZipTVXEvents_OnReadFileEventHandler(object sender, IZipTVXEvents_OnReadFileEvent e);

    public delegate void IZipTVXEvents_OnTotalsEventHandler(object sender, IZipTVXEvents_OnTotalsEvent e);

    public delegate void IZipXEvents_OnBeginEventHandler(object sender, IZipXEvents_OnBeginEvent e);

    public delegate void IZipXEvents_OnClearDiskEventHandler(object sender, IZipXEvents_OnClearDiskEvent e);

    public delegate void IZipXEvents_OnDeleteFileEventHandler(object sender, IZipXEvents_OnDeleteFileEvent e);

    public delegate void IZipXEvents_OnDiskInDrvErrEventHandler(object sender, IZipXEvents_OnDiskInDrvErrEvent e);

    public delegate void IZipXEvents_OnDiskSpanFileExistsEventHandler(object sender, IZipXEvents_OnDiskSpanFileExistsEvent e);

    public delegate void IZipXEvents_OnDiskWriteProtectErrEventHandler(object sender, IZipXEvents_OnDiskWriteProtectErrEvent e);

    public delegate void IZipXEvents_OnElapsedTimeEventHandler(object sender, IZipXEvents_OnElapsedTimeEvent e);

    public delegate void IZipXEvents_OnEndEventHandler(object sender, IZipXEvents_OnEndEvent e);

    public delegate void IZipXEvents_OnErrorEventHandler(object sender, IZipXEvents_OnErrorEvent e);

    public delegate void IZipXEvents_OnExcludeFileEventHandler(object sender, IZipXEvents_OnExcludeFileEvent e);

    public delegate void IZipXEvents_OnFileScanStatusEventHandler(object sender, IZipXEvents_OnFileScanStatusEvent e);

    public delegate void IZipXEvents_OnInsertDiskEventHandler(object sender, IZipXEvents_OnInsertDiskEvent e);

    public delegate void IZipXEvents_OnNonWriteableArchiveEventHandler(object sender, IZipXEvents_OnNonWriteableArchiveEvent e);

    public delegate void IZipXEvents_OnProgressEventHandler(object sender, IZipXEvents_OnProgressEvent e);

    public delegate void IZipXEvents_OnReadEventHandler(object sender, IZipXEvents_OnReadEvent e);

    public delegate void IZipXEvents_OnRecurseDirEventHandler(object sender, IZipXEvents_OnRecurseDirEvent e);

    public delegate void IZipXEvents_OnRenameDupeFileEventHandler(object sender, IZipXEvents_OnRenameDupeFileEvent e);

    public delegate void IZipXEvents_OnReplaceFileEventHandler(object sender, IZipXEvents_OnReplaceFileEvent e);

    public delegate void IZipXEvents_OnTmpFileMoveBeginEventHandler(object sender, IZipXEvents_OnTmpFileMoveBeginEvent e);

    public delegate void IZipXEvents_OnTmpFileProgressEventHandler(object sender, IZipXEvents_OnTmpFileProgressEvent e);

}
