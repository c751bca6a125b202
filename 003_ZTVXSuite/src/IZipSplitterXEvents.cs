/*
 * Declares two outgoing event interfaces that COM objects call back into, plus delegate types
 * matching some of their events. Both are pure dispinterfaces, so the source invokes each handler
 * through IDispatch by DispId rather than by position. Many events carry [In, Out] ref parameters
 * such as Cancel, Abort, Rename or Replace; whatever a handler assigns to them is marshaled back
 * to the caller as its answer.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{

    /// <summary>
    /// The Guid identifies this event interface to COM and must stay identical to the one the
    /// object declares, or a sink built on it is not recognized.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable),
     Guid("A454CC7B-4746-424A-B1AA-F718C68E8D6B"),
     InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IZipSplitterXEvents
    {
        /// <summary>
        /// DispIds here are neither sequential nor in declaration order; dispatch uses only the
        /// number, so each must match what the object fires, while member order can change freely.
        /// </summary>
        [DispId(201), PreserveSig]
        void OnProgress(short ProgressByFile, short ProgressByArchive);
        /// <summary>
        /// VolumeName and Cancel are both passed in and out, so values the handler assigns to
        /// either are marshaled back to the caller.
        /// </summary>
        [DispId(202), PreserveSig]
        void OnNextVolume([In, Out, MarshalAs(UnmanagedType.BStr)] ref string VolumeName, int VolumeID, bool fExists, [In, Out] ref bool Cancel);
        [DispId(203), PreserveSig]
        void OnSplitNewVolume(int Index, [MarshalAs(UnmanagedType.BStr)] string NewVolumeName);
        [DispId(225), PreserveSig]
        void OnSplitDeleteVolume([MarshalAs(UnmanagedType.BStr)] string VolumeName, [In, Out] ref bool DeleteToRecycleBin);
        [DispId(210), PreserveSig]
        void OnSplitBegin([MarshalAs(UnmanagedType.BStr)] string Archive, [MarshalAs(UnmanagedType.BStr)] string TempFileName, [In, Out] ref bool Cancel);
        [DispId(226), PreserveSig]
        void OnSplitEnd(int VolumesCreated);
        [DispId(227), PreserveSig]
        void OnSplitProgress(short ByFile, short ByArchive);
        /// <summary>
        /// Extract is in-out; its value after the handler returns is what the caller reads.
        /// </summary>
        [DispId(204), PreserveSig]
        void OnBegin([MarshalAs(UnmanagedType.BStr)] string FileName, int Count, [In, Out] ref bool Extract);
        [DispId(219), PreserveSig]
        void OnDeleteFile([MarshalAs(UnmanagedType.BStr)] string FileName, int Count, int MaxCount);
        [DispId(205), PreserveSig]
        void OnDiskWriteProtectErr([In, Out] ref bool Abort);
        [DispId(206), PreserveSig]
        void OnDiskInDrvErr([In, Out] ref bool Abort);
        /// <summary>
        /// FileDate arrives as an automation DATE converted to DateTime, and OverwriteMode is
        /// passed by reference so the handler can return a different ztvOverwriteMode.
        /// </summary>
        [DispId(207), PreserveSig]
        void OnDiskSpanFileExists([MarshalAs(UnmanagedType.BStr)] string FileName, System.DateTime FileDate, [In, Out] ref ztvOverwriteMode OverwriteMode);
        [DispId(208), PreserveSig]
        void OnEnd([MarshalAs(UnmanagedType.BStr)] string FileName, bool CRC_PASS);
        [DispId(209), PreserveSig]
        void OnError([MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr)] string VolumeID, int ECode);
        [DispId(220), PreserveSig]
        void OnRecurseDir([MarshalAs(UnmanagedType.BStr)] string Directory);
        [DispId(211), PreserveSig]
        void OnInsertDisk([MarshalAs(UnmanagedType.BStr)] string VolumeName, [In, Out] ref bool Cancel);
        [DispId(212), PreserveSig]
        void OnNonWriteableArchive([MarshalAs(UnmanagedType.BStr)] string ArchiveFile, [In, Out] ref bool WriteToFile);
        [DispId(213), PreserveSig]
        void OnRead(int Offset, int Filenum);
        [DispId(214), PreserveSig]
        void OnRenameDupeFile([MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In, Out] ref bool Rename);
        [DispId(217), PreserveSig]
        void OnActivate();
        [DispId(218), PreserveSig]
        void OnDeactivate();
        [DispId(221), PreserveSig]
        void OnElapsedTime(float ElapsedTime);
        [DispId(215), PreserveSig]
        void OnTmpFileMoveBegin([MarshalAs(UnmanagedType.BStr)] string Archive, [MarshalAs(UnmanagedType.BStr)] string TempFileName, [In, Out] ref bool Cancel);
        [DispId(216), PreserveSig]
        void OnTmpFileMoveEnd();
        [DispId(222), PreserveSig]
        void OnClearDisk([MarshalAs(UnmanagedType.BStr)] string Drive, [MarshalAs(UnmanagedType.BStr)] string RequiredSpace, [MarshalAs(UnmanagedType.BStr)] string FreeSpace, [MarshalAs(UnmanagedType.BStr)] string TotalSpace, [In, Out] ref bool Cancel);
        [DispId(223), PreserveSig]
        void OnFileScanStatus([MarshalAs(UnmanagedType.BStr)] string FileName, int FilesCount, [MarshalAs(UnmanagedType.BStr)] string FilesSize);
        /// <summary>
        /// Sizes arrive as strings while attributes arrive as ints; only Replace is written back.
        /// </summary>
        [DispId(224), PreserveSig]
        void OnReplaceFile([MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] string NewFileName, System.DateTime OldDate, System.DateTime NewDate, [MarshalAs(UnmanagedType.BStr)] string FileSize, [MarshalAs(UnmanagedType.BStr)] string NewFileSize, int Attr, int NewAttr, [In, Out] ref bool Replace);
        [DispId(228), PreserveSig]
        void OnExcludeFile([MarshalAs(UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// ComVisible(false) keeps this delegate out of what COM sees; the SuppressMessage only
    /// silences a code-analysis rule about by-reference parameters and changes no behavior.
    /// </summary>
    [ComVisible(false)]
    [SuppressMessage("Microsoft.Design", "CA1045:DoNotPassTypesByReference", MessageId = "1#",
        Justification = "ZTVX API")]
    public delegate void IZipSplitterXEvents_OnDiskInDrvErrEventHandler([In, Out] ref bool Abort);

    [ComVisible(false)]
    [SuppressMessage("Microsoft.Design", "CA1713:EventsShouldHaveValidNames",
        Justification = "ZTVX API")]
    public delegate void IZipSplitterXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    [SuppressMessage("Microsoft.Design", "CA1713:EventsShouldHaveValidNames",
        Justification = "ZTVX API")]
    public delegate void IZipSplitterXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// DispIds in this interface are independent of IZipSplitterXEvents, so OnActivate is 204 here
    /// but 217 there, and a sink must use the numbers of the interface it is attached to.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable),
     Guid("F648C355-231C-4222-99D5-763ACB58E805"),
     InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IZipSplitGlueXEvents
    {
        /// <summary>
        /// [In] marks plain inputs; OverwriteMode, the only ref parameter here, is the one value
        /// returned to the caller.
        /// </summary>
        [DispId(201), PreserveSig]
        void OnFileExists([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] System.DateTime FileDate, [In, Out] ref ztvOverwriteMode OverwriteMode);
        [DispId(202), PreserveSig]
        void OnNextVolume([In, Out, MarshalAs(UnmanagedType.BStr)] ref string VolumeName, [In] int VolumeID, [In] bool fExists, [In, Out] ref bool Cancel);
        /// <summary>
        /// TotalFileCnt arrives by value, so this event only informs the handler and returns
        /// nothing.
        /// </summary>
        [DispId(203), PreserveSig]
        void OnGetFileCount([In] int TotalFileCnt);
        [DispId(204), PreserveSig]
        void OnActivate();
        [DispId(205), PreserveSig]
        void OnDeactivate();
        [DispId(206), PreserveSig]
        void OnError([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In, MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);
        [DispId(207), PreserveSig]
        void OnElapsedTime([In] float ElapsedTime);
    }

    [ComVisible(false)]
    [SuppressMessage("Microsoft.Design", "CA1713:EventsShouldHaveValidNames",
        Justification = "ZTVX API")]
    public delegate void IZipSplitGlueXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    [SuppressMessage("Microsoft.Design", "CA1713:EventsShouldHaveValidNames",
        Justification = "ZTVX API")]
    public delegate void IZipSplitGlueXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// The suppression covers a naming rule about the parameter's type name; ElapsedTime is passed
    /// by value as a 4-byte float.
    /// </summary>
    [ComVisible(false)]
    [SuppressMessage("Microsoft.Naming", "CA1720:IdentifiersShouldNotContainTypeNames", MessageId = "float",
        Justification = "ZTVX API")]
    public delegate void IZipSplitGlueXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    /// <summary>
    /// Unlike the other delegates this one has no SuppressMessage, but it is still hidden from COM,
    /// and its by-value count gives handlers no way to answer.
    /// </summary>
    [ComVisible(false)]
    public delegate void IZipSplitGlueXEvents_OnGetFileCountEventHandler(int TotalFileCnt);
}
