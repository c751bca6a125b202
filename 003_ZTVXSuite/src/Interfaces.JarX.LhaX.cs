/*
 * Declares the COM interop contracts for an archiving component. IJarXEvents is the dispatch-only
 * interface the component calls back into. The delegates give managed handler signatures that
 * match several of those callbacks. ILhaX exposes dual-interface methods that managed code calls
 * into the component. No member has a managed body: the runtime forwards each call across COM, by
 * dispatch id or by interface slot. Parameters marked both In and Out and passed by ref let one
 * side write a value that the other reads once the call returns.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// This is a pure IDispatch interface, so the component invokes these callbacks by DispId
    /// through Invoke rather than by vtable slot. Declaration order therefore does not matter, but
    /// each DispId must equal the one the component uses, or the call reaches the wrong handler or
    /// none.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("57252E4E-7102-4A4E-83FA-A65832303F66")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport()]
    public interface IJarXEvents
    {
        /// <summary>
        /// The three strings arrive as BSTRs and are copied into managed strings. ECode is a 32-bit
        /// integer whose meaning is defined by the component.
        /// </summary>
        [DispId(201)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnError([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeID, [In()] int ECode);
        
        /// <summary>
        /// Both progress values are 16-bit signed integers, so handlers receive them as short, not
        /// int.
        /// </summary>
        [DispId(216)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnTmpFileProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        /// <summary>
        /// Cancel is in/out: whatever value the handler leaves in it is marshaled back to the
        /// component when the call returns.
        /// </summary>
        [DispId(214)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnTmpFileMoveBegin([In()] [MarshalAs(UnmanagedType.BStr)] string Archive, [In()] [MarshalAs(UnmanagedType.BStr)] string TempFileName, [In()] [Out()] ref bool Cancel);
        
        [DispId(215)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnTmpFileMoveEnd();
        
        /// <summary>
        /// Extract is passed back in the same way, so a handler can change it before returning.
        /// </summary>
        [DispId(202)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnBegin([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Count, [In()] [Out()] ref bool Extract);
        
        /// <summary>
        /// Count and MaxCount are both 32-bit integers passed in only; nothing is returned from
        /// this callback.
        /// </summary>
        [DispId(219)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnDeleteFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Count, [In()] int MaxCount);
        
        /// <summary>
        /// Abort is in/out, so the handler's choice travels back to the component after the
        /// callback.
        /// </summary>
        [DispId(203)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnDiskWriteProtectErr([In()] [Out()] ref bool Abort);
        
        [DispId(204)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnDiskInDrvErr([In()] [Out()] ref bool Abort);
        
        /// <summary>
        /// FileDate is marshaled from an OLE Automation date into DateTime. OverwriteMode is an
        /// in/out enum value that the handler may replace.
        /// </summary>
        [DispId(205)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnDiskSpanFileExists([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] System.DateTime FileDate, [In()] [Out()] ref ztvOverwriteMode OverwriteMode);
        
        [DispId(206)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnEnd([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool CRC_PASS);
        
        [DispId(221)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnRecurseDir([In()] [MarshalAs(UnmanagedType.BStr)] string Directory);
        
        [DispId(208)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnInsertDisk([In()] [MarshalAs(UnmanagedType.BStr)] string VolumeName, [In()] [Out()] ref bool Cancel);
        
        [DispId(209)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnNonWriteableArchive([In()] [MarshalAs(UnmanagedType.BStr)] string ArchiveFile, [In()] [Out()] ref bool WriteToFile);
        
        /// <summary>
        /// This callback has the same shape as OnTmpFileProgress but a different DispId, so the two
        /// are told apart only by their ids.
        /// </summary>
        [DispId(210)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        [DispId(211)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnRead([In()] int Offset, [In()] int Filenum);
        
        /// <summary>
        /// NewFileName and Rename are both in/out, so a handler can supply a new name as a BSTR
        /// together with a flag. Both are returned to the component after the call.
        /// </summary>
        [DispId(212)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnRenameDupeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In()] [Out()] ref bool Rename);
        
        [DispId(217)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnActivate();
        
        [DispId(218)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnDeactivate();
        
        /// <summary>
        /// ElapsedTime is single precision, matching the float in the delegate below.
        /// </summary>
        [DispId(222)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnElapsedTime([In()] float ElapsedTime);
        
        /// <summary>
        /// The two sizes arrive as strings, not numbers, so a handler that needs arithmetic must
        /// parse them. Dates and attribute integers come in pairs, one for the old file and one for
        /// the new, and Replace is written back to the component.
        /// </summary>
        [DispId(213)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnReplaceFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string NewFileName, [In()] System.DateTime OldDate, [In()] System.DateTime NewDate, [In()] [MarshalAs(UnmanagedType.BStr)] string FileSize, [In()] [MarshalAs(UnmanagedType.BStr)] string NewFileSize, [In()] int Attr, [In()] int NewAttr, [In()] [Out()] ref bool Replace);
        
        [DispId(220)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnFileScanStatus([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int FilesCount, [In()] [MarshalAs(UnmanagedType.BStr)] string FilesSize);
        
        /// <summary>
        /// The three space figures are strings as well, and Cancel is marshaled back when the
        /// handler returns.
        /// </summary>
        [DispId(207)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnClearDisk([In()] [MarshalAs(UnmanagedType.BStr)] string Drive, [In()] [MarshalAs(UnmanagedType.BStr)] string RequiredSpace, [In()] [MarshalAs(UnmanagedType.BStr)] string FreeSpace, [In()] [MarshalAs(UnmanagedType.BStr)] string TotalSpace, [In()] [Out()] ref bool Cancel);
        
        [DispId(223)]
        [PreserveSig()]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OnExcludeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    /// <summary>
    /// These delegates are marked invisible to COM, so they are not exported. Each one's parameters
    /// match the IJarXEvents callback with the same suffix, including ref bool, so a handler that
    /// sets Abort, for example, passes the value on.
    /// </summary>
    [ComVisible(false)]
    public delegate void IJarXEvents_OnActivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnDeactivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnDiskInDrvErrEventHandler([In()] [Out()] ref bool Abort);
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnDiskWriteProtectErrEventHandler([In()] [Out()] ref bool Abort);
    
    /// <summary>
    /// The float matches the single-precision parameter of OnElapsedTime.
    /// </summary>
    [ComVisible(false)]
    public delegate void IJarXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnReadEventHandler([In()] int Offset, [In()] int Filenum);
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnTmpFileMoveEndEventHandler();
    
    [ComVisible(false)]
    public delegate void IJarXEvents_OnTmpFileProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
    
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("D9B84CBA-F188-4FBB-A2D9-1270A873BC0A")]
    [ComImport()]
    public partial interface ILhaX
    {
        /// <summary>
        /// ILhaX is flagged dual and declares no InterfaceType, so it defaults to a dual interface.
        /// Early-bound calls go through vtable slots, which makes member order significant, while
        /// the DispIds serve late-bound calls.
        /// </summary>
        [DispId(217)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int Compress();
        
        /// <summary>
        /// Takes a ztvArcType value and returns a boolean marshaled from the component.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        bool IsPasswordSupported([In()] ztvArcType ArcType);
        
        [DispId(227)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// PadChar is a 16-bit value passed alongside the 32-bit attribute bits, and the result
        /// comes back as a BSTR.
        /// </summary>
        [DispId(228)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString([In()] int Attr, [In()] short PadChar);
        
        [DispId(231)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Attr is a ztvFileAttr enum value and Value is a boolean; nothing is returned.
        /// </summary>
        [DispId(248)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void SetAttributeState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        [DispId(249)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void SetAttributeExState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        /// <summary>
        /// -552 is the standard OLE dispatch id for AboutBox, so late-bound callers that use that
        /// id reach this method.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AboutBox();
        
        /// <summary>
        /// Count is declared as a method, not a property, so every use crosses into the component.
        /// </summary>
        [DispId(290)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int Count();
        
        /// <summary>
        /// Takes the same ztvFileAttr argument type as SetAttributeState above and returns a
        /// boolean.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        bool GetAttributeState([In()] ztvFileAttr Attr);
        
        [DispId(292)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        bool GetAttributeExState([In()] ztvFileAttr Attr);
        
        [DispId(293)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        bool GetCompressMethodState([In()] ztvCompressMethod CM);
        
        /// <summary>
        /// Code is a 32-bit integer, and the text returns as a BSTR copied into a managed string.
        /// </summary>
        [DispId(294)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
        
        /// <summary>
        /// Both sizes go in as strings rather than numbers, and the result comes back as a 16-bit
        /// short.
        /// </summary>
        [DispId(295)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short CalcRatio([In()] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In()] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
}
