/*
 * Declares the late-bound event interface through which a COM component reports progress, errors
 * and per-file decisions to a managed sink. It also declares managed delegate types that match the
 * signatures of several of those events. The component invokes each member by its DispId through
 * IDispatch. Parameters marked [In][Out] ref carry the handler's answer back to the caller when
 * the call returns.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceIsIDispatch means calls are matched by DispId rather than by vtable position, so
    /// members can appear out of numeric order without effect: OnDeleteFile (215) sits between
    /// OnBegin (203) and OnEnd (204). Changing a DispId, or a parameter's type or position, breaks
    /// that match.
    /// </summary>
    [ComImport()]
    [Guid("ABE89A96-F649-45F3-86A8-80D9BA192B9F")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ITarXEvents
    {

        /// <summary>
        /// Whatever value the handler leaves in WriteToFile is marshaled back to the caller as the
        /// handler's decision.
        /// </summary>
        [DispId(201)]
        void OnNonWriteableArchive(
            [In] [MarshalAs(UnmanagedType.BStr)] string ArchiveFile,
            [In] [Out] ref bool WriteToFile);

        [DispId(202)]
        void OnProgress(
            [In] short ProgressByFile,
            [In] short ProgressByArchive);

        /// <summary>
        /// Extract is in/out, so setting it in the handler returns the choice for the file being
        /// reported.
        /// </summary>
        [DispId(203)]
        void OnBegin(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] int Count,
            [In] [Out] ref bool Extract);

        [DispId(215)]
        void OnDeleteFile(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] int Count,
            [In] int MaxCount);

        [DispId(204)]
        void OnEnd(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] bool CRC_PASS);

        [DispId(205)]
        void OnError(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg,
            [In] [MarshalAs(UnmanagedType.BStr)] string VolumeID,
            [In] int ECode);

        [DispId(217)]
        void OnRecurseDir(
            [In] [MarshalAs(UnmanagedType.BStr)] string Directory);

        [DispId(206)]
        void OnRead(
            [In] int Offset,
            [In] int Filenum);

        /// <summary>
        /// NewFileName is an in/out BSTR, so the handler can replace the name the caller proceeds
        /// with.
        /// </summary>
        [DispId(207)]
        void OnRenameFile(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName);

        [DispId(208)]
        void OnRenameDupeFile(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName,
            [In] [Out] ref bool Rename);

        /// <summary>
        /// The DateTime parameters travel through COM as the automation DATE type. The two sizes
        /// arrive as BSTR strings rather than numbers. Replace is the only value returned.
        /// </summary>
        [DispId(209)]
        void OnReplaceFile(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] [MarshalAs(UnmanagedType.BStr)] string NewFileName,
            [In] System.DateTime OldDate,
            [In] System.DateTime NewDate,
            [In] [MarshalAs(UnmanagedType.BStr)] string FileSize,
            [In] [MarshalAs(UnmanagedType.BStr)] string NewFileSize,
            [In] int Attr,
            [In] int NewAttr,
            [In] [Out] ref bool Replace);

        [DispId(210)]
        void OnTmpFileMoveBegin(
            [In] [MarshalAs(UnmanagedType.BStr)] string Archive,
            [In] [MarshalAs(UnmanagedType.BStr)] string TempFileName,
            [In] [Out] ref bool Cancel);

        [DispId(211)]
        void OnTmpFileMoveEnd();

        [DispId(212)]
        void OnTmpFileProgress(
            [In] short ProgressByFile,
            [In] short ProgressByArchive);

        [DispId(213)]
        void OnActivate();

        [DispId(214)]
        void OnDeactivate();

        [DispId(218)]
        void OnElapsedTime(
            [In] float ElapsedTime);

        [DispId(216)]
        void OnFileScanStatus(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName,
            [In] int FilesCount,
            [In] [MarshalAs(UnmanagedType.BStr)] string FilesSize);

        [DispId(219)]
        void OnExcludeFile(
            [In] [MarshalAs(UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// Each delegate mirrors the interface member of the same name. For example, OnProgress takes
    /// two shorts. ComVisible(false) keeps these managed-only types out of any exported type
    /// library.
    /// </summary>
    [ComVisible(false)]
    public delegate void ITarXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void ITarXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void ITarXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    [ComVisible(false)]
    public delegate void ITarXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    [ComVisible(false)]
    public delegate void ITarXEvents_OnReadEventHandler([In] int Offset, [In] int Filenum);

    [ComVisible(false)]
    public delegate void ITarXEvents_OnTmpFileMoveEndEventHandler();

    [ComVisible(false)]
    public delegate void ITarXEvents_OnTmpFileProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);
}
