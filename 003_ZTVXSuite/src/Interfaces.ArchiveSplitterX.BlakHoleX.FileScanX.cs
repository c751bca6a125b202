/*
 * Declares how .NET code reaches three COM components through interop: calls go out through two
 * dual interfaces, and events come back through three dispatch-only source interfaces. The
 * component calls the source interfaces through IDispatch::Invoke using each member's DispId, so a
 * sink class implementing one of them is matched by DispId and not by the order of its members.
 * For the dual interfaces the runtime also builds a vtable in declaration order, which has to
 * agree with the component's type library. The delegate types copy some event signatures as plain
 * managed callbacks, hidden from COM by ComVisible(false).
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// IArchiveSplitterXEvents
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("4F94E290-FDB1-4A1F-828C-746EC7CDA6C8")]
    public interface IArchiveSplitterXEvents
    {
        /// <summary>
        /// PreserveSig keeps the signature exactly as written, with no hidden HRESULT return added
        /// by the runtime. The DispIds in this interface span 201 to 208 but are not declared in
        /// order, and that is harmless because dispatch goes by DispId; changing a DispId, though,
        /// breaks the match.
        /// </summary>
        [PreserveSig()]
        [DispId(206)]
        void OnBegin();

        /// <summary>
        /// DeleteToRecycleBin is passed [In, Out] by reference, so the component gives a starting
        /// value and reads back whatever the handler leaves there; a handler that never assigns it
        /// keeps the component's value.
        /// </summary>
        [PreserveSig()]
        [DispId(208)]
        void OnSplitDeleteVolume(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string VolumeName,
            [In()]
            [Out()]
            ref bool DeleteToRecycleBin);

        /// <summary>
        /// VolumesCreated arrives as a 32-bit int and is the only data this end notification
        /// carries.
        /// </summary>
        [PreserveSig()]
        [DispId(207)]
        void OnEnd(
            [In()]
            int VolumesCreated);

        /// <summary>
        /// The runtime turns each of the three BSTR arguments into a managed string before the
        /// handler runs; the declaration gives no meaning for ECode, so this code must not
        /// interpret it.
        /// </summary>
        [PreserveSig()]
        [DispId(201)]
        void OnError(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string ExtendedMsg,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string VolumeID,
            [In()]
            int ECode);

        /// <summary>
        /// Overwrite is the only value sent back to the component; as with the other ref flags,
        /// leaving it unassigned returns the incoming value.
        /// </summary>
        [PreserveSig()]
        [DispId(202)]
        void OnFileExists(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string SplitArchiveFile,
            [In()]
            [Out()]
            ref bool Overwrite);

        /// <summary>
        /// Both progress values are 16-bit signed shorts, and the declaration sets no range for
        /// them beyond that type.
        /// </summary>
        [PreserveSig()]
        [DispId(203)]
        void OnProgress(
            [In()]
            short ProgressByFile,
            [In()]
            short ProgressByArchive);

        /// <summary>
        /// Index comes before the volume name here, and the dispatch call binds arguments by
        /// position, so the parameter order must match the type library.
        /// </summary>
        [PreserveSig()]
        [DispId(204)]
        void OnSplitNewVolume(
            [In()]
            int Index,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string NewVolumeName);

        /// <summary>
        /// ElapsedTime is a single-precision float, and its unit is not stated in this declaration.
        /// </summary>
        [PreserveSig()]
        [DispId(205)]
        void OnElapsedTime(
            [In()]
            float ElapsedTime);
    }

    /// <summary>
    /// IArchiveSplitterXEvents_OnBeginEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnBeginEventHandler();

    /// <summary>
    /// IArchiveSplitterXEvents_OnElapsedTimeEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnElapsedTimeEventHandler(
        [In()]
        float ElapsedTime);

    /// <summary>
    /// IArchiveSplitterXEvents_OnEndEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnEndEventHandler(
        [In()]
        int VolumesCreated);

    /// <summary>
    /// IArchiveSplitterXEvents_OnProgressEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IArchiveSplitterXEvents_OnProgressEventHandler(
        [In()]
        short ProgressByFile,
        [In()]
        short ProgressByArchive);

    /// <summary>
    /// IBlakHoleXEvents
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("4F7D422D-55CA-4097-9DA3-718E1C7F846A")]
    [ComImport()]
    public interface IBlakHoleXEvents
    {
        /// <summary>
        /// WriteToFile is an [In, Out] flag; the handler's value is marshaled back as the
        /// component's answer for ArchiveFile.
        /// </summary>
        [PreserveSig()]
        [DispId(201)]
        void OnNonWriteableArchive(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string ArchiveFile,
            [In()]
            [Out()]
            ref bool WriteToFile);

        [PreserveSig()]
        [DispId(202)]
        void OnProgress(
            [In()]
            short ProgressByFile,
            [In()]
            short ProgressByArchive);

        /// <summary>
        /// This OnBegin has no link to the splitter's OnBegin: each interface has its own GUID and
        /// DispIds, and this one adds a file name, a count and an Extract flag the handler can
        /// change.
        /// </summary>
        [PreserveSig()]
        [DispId(204)]
        void OnBegin(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            int Count,
            [In()]
            [Out()]
            ref bool Extract);

        /// <summary>
        /// CRC_PASS is a bool, which COM interop marshals by default as an Automation VARIANT_BOOL.
        /// </summary>
        [PreserveSig()]
        [DispId(205)]
        void OnEnd(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            bool CRC_PASS);

        /// <summary>
        /// Count and MaxCount come as separate ints, so a handler can derive a fraction; with Count
        /// 3 and MaxCount 12 that is 3/12, or 0.25.
        /// </summary>
        [PreserveSig()]
        [DispId(215)]
        void OnDeleteFile(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            int Count,
            [In()]
            int MaxCount);

        [PreserveSig()]
        [DispId(206)]
        void OnError(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string ExtendedMsg,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string VolumeID,
            [In()]
            int ECode);

        /// <summary>
        /// Only the directory path is passed, so a handler cannot cancel or change anything through
        /// this event.
        /// </summary>
        [PreserveSig()]
        [DispId(217)]
        void OnRecurseDir(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string Directory);

        [PreserveSig()]
        [DispId(207)]
        void OnRead(
            [In()]
            int Offset,
            [In()]
            int Filenum);

        /// <summary>
        /// NewFileName is an [In, Out] BSTR: the component's string goes in, and whatever string
        /// the handler assigns is marshaled back as a new BSTR next to the Rename flag.
        /// </summary>
        [PreserveSig()]
        [DispId(208)]
        void OnRenameDupeFile(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            [Out()]
            [MarshalAs(UnmanagedType.BStr)]
            ref string NewFileName,
            [In()]
            [Out()]
            ref bool Rename);

        /// <summary>
        /// Cancel is the handler's only way to answer; Archive and TempFileName are input only.
        /// </summary>
        [PreserveSig()]
        [DispId(210)]
        void OnTmpFileMoveBegin(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string Archive,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string TempFileName,
            [In()]
            [Out()]
            ref bool Cancel);

        /// <summary>
        /// Carries no arguments and so just closes what OnTmpFileMoveBegin opened.
        /// </summary>
        [PreserveSig()]
        [DispId(211)]
        void OnTmpFileMoveEnd();

        /// <summary>
        /// Has the same two-short shape as OnProgress but its own DispId, so a sink tells the two
        /// apart only by which member is called.
        /// </summary>
        [PreserveSig()]
        [DispId(212)]
        void OnTmpFileProgress(
            [In()]
            short ProgressByFile,
            [In()]
            short ProgressByArchive);

        /// <summary>
        /// OnActivate and OnDeactivate take no arguments and return nothing.
        /// </summary>
        [PreserveSig()]
        [DispId(213)]
        void OnActivate();

        [PreserveSig()]
        [DispId(214)]
        void OnDeactivate();

        /// <summary>
        /// DispId 218 is the highest in this interface, and the numbers in between are not
        /// consecutive in declaration order.
        /// </summary>
        [PreserveSig()]
        [DispId(218)]
        void OnElapsedTime(
            [In()]
            float ElapsedTime);

        /// <summary>
        /// The DateTime values cross as Automation DATE values, and the two sizes come as strings,
        /// so a handler that compares sizes has to parse them first; Replace is the only value sent
        /// back.
        /// </summary>
        [PreserveSig()]
        [DispId(209)]
        void OnReplaceFile(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string NewFileName,
            [In()]
            DateTime OldDate,
            [In()]
            DateTime NewDate,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileSize,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string NewFileSize,
            [In()]
            int Attr,
            [In()]
            int NewAttr,
            [In()]
            [Out()]
            ref bool Replace);

        /// <summary>
        /// FilesCount is an int, but FilesSize is a string, as in OnReplaceFile.
        /// </summary>
        [PreserveSig()]
        [DispId(216)]
        void OnFileScanStatus(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName,
            [In()]
            int FilesCount,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FilesSize);

        /// <summary>
        /// Reports only the excluded file's name and takes nothing back.
        /// </summary>
        [PreserveSig()]
        [DispId(203)]
        void OnExcludeFile(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName);
    }

    /// <summary>
    /// IBlakHoleXEvents_OnActivateEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnActivateEventHandler();

    /// <summary>
    /// IBlakHoleXEvents_OnDeactivateEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// IBlakHoleXEvents_OnElapsedTimeEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnElapsedTimeEventHandler(
        [In()]
        float ElapsedTime);

    /// <summary>
    /// IBlakHoleXEvents_OnProgressEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnProgressEventHandler(
        [In()]
        short ProgressByFile,
        [In()]
        short ProgressByArchive);

    /// <summary>
    /// IBlakHoleXEvents_OnReadEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnReadEventHandler(
        [In()]
        int Offset,
        [In()]
        int Filenum);

    /// <summary>
    /// IBlakHoleXEvents_OnTmpFileMoveEndEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnTmpFileMoveEndEventHandler();

    /// <summary>
    /// IBlakHoleXEvents_OnTmpFileProgressEventHandler
    /// </summary>
    [ComVisible(false)]
    public delegate void IBlakHoleXEvents_OnTmpFileProgressEventHandler(
        [In()]
        short ProgressByFile,
        [In()]
        short ProgressByArchive);

    /// <summary>
    /// IBlakHoleX
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("846778DE-B699-4012-8F19-59F86D8A6F21")]
    [ComImport()]
    public partial interface IBlakHoleX
    {
        /// <summary>
        /// IBlakHoleX is dual, so the runtime builds its vtable from member order and members must
        /// not be reordered. Without PreserveSig, the int is the call's return value and a failing
        /// HRESULT is raised as an exception.
        /// </summary>
        [DispId(220)]
        int Compress();

        /// <summary>
        /// ArcType is one of the suite's ztvArcType enum values, passed by value.
        /// </summary>
        [DispId(221)]
        bool IsPasswordSupported(
            [In()]
            ztvArcType ArcType);

        [DispId(228)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();

        /// <summary>
        /// PadChar is declared as a 16-bit short, not a char, so callers pass a numeric value.
        /// </summary>
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString(
            [In()]
            int Attr,
            [In()]
            short PadChar);

        [DispId(232)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string FileName);

        [DispId(249)]
        void SetAttributeState(
            [In()]
            ztvFileAttr Attr,
            [In()]
            bool Value);

        [DispId(250)]
        void SetAttributeExState(
            [In()]
            ztvFileAttr Attr,
            [In()]
            bool Value);

        /// <summary>
        /// DispId -552 is the standard OLE DISPID_ABOUTBOX, used by both dual interfaces here.
        /// </summary>
        [DispId(-552)]
        void AboutBox();

        /// <summary>
        /// Count is declared as a method, not a property, so callers must write Count().
        /// </summary>
        [DispId(290)]
        int Count();

        [DispId(291)]
        bool GetAttributeState(
            [In()]
            ztvFileAttr Attr);

        [DispId(292)]
        bool GetAttributeExState(
            [In()]
            ztvFileAttr Attr);

        [DispId(293)]
        bool GetCompressMethodState(
            [In()]
            ztvCompressMethod CM);

        /// <summary>
        /// Maps an integer code to a BSTR that the runtime turns into a managed string.
        /// </summary>
        [DispId(294)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr(
            [In()]
            int Code);

        /// <summary>
        /// Pkd and UnPkd are strings, not numbers, and the result is a 16-bit short.
        /// </summary>
        [DispId(295)]
        short CalcRatio(
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string Pkd,
            [In()]
            [MarshalAs(UnmanagedType.BStr)]
            string UnPkd);
    }

    /// <summary>
    /// IFileScanX
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("E5D76719-2E8F-4F05-BFF5-03C9F5FEA1DF")]
    [ComImport()]
    public interface IFileScanX
    {
        /// <summary>
        /// IFileScanX is also dual, so the same rule holds: member order must match the type
        /// library. Its DispIds start again at 201 and stand apart from those of the other
        /// interfaces.
        /// </summary>
        [DispId(201)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileAttrStr(
            [In()]
            ztvFileAttr Attr);

        /// <summary>
        /// Scan and Stop take no arguments and return nothing, so any results have to be read
        /// through other members.
        /// </summary>
        [DispId(202)]
        void Scan();

        [DispId(203)]
        void Stop();

        [DispId(204)]
        void SetAttributeState(
            [In()]
            ztvFileAttr Attr,
            [In()]
            bool Value);

        [DispId(205)]
        void SetAttributeExState(
            [In()]
            ztvFileAttr Attr,
            [In()]
            bool Value);

        [DispId(-552)]
        void AboutBox();

        [DispId(226)]
        bool GetAttributeState(
            [In()]
            ztvFileAttr Attr);

        [DispId(227)]
        bool GetAttributeExState(
            [In()]
            ztvFileAttr Attr);

        /// <summary>
        /// The result is marshaled as an interface pointer, and the runtime wraps it in a
        /// runtime-callable wrapper of type StdVCL.IStrings.
        /// </summary>
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdVCL.IStrings Files();
    }
}
