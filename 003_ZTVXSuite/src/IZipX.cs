/*
 * Declares managed COM interop views of a native archiving component so that C# code can call it
 * and receive its callbacks. IZipX is the call surface: requests go out through it, and strings
 * cross as BSTRs. IZipXEvents is the outgoing dispinterface that the component calls back on
 * during long operations. Where a callback has a ref parameter, it lets the handler steer the
 * running operation. The delegates repeat some event signatures so that managed code can attach
 * handlers to individual events.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;
    
    
    [ComImportAttribute()]
    [GuidAttribute("5B327F17-38CB-4D0B-B7E6-1ACB1B5B280B")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IZipX
    {
        
        /// <summary>
        /// Because IZipX is an imported dual interface, the runtime binds early-bound calls by
        /// declaration order, which is read as the vtable layout. Reordering, inserting or removing
        /// members here shifts every later slot and sends calls to the wrong native method, even
        /// though the DispIds stay correct for late-bound callers.
        /// </summary>
        [DispIdAttribute(221)]
        int Compress();
        
        /// <summary>
        /// On COM interface methods, a bool with no MarshalAs is marshaled as VARIANT_BOOL. That
        /// applies here and to every other bool in this file.
        /// </summary>
        [DispIdAttribute(222)]
        bool IsPasswordSupported([In()] ztvArcType ArcType);
        
        [DispIdAttribute(230)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// PadChar is a 16-bit value rather than a char, so a caller passes a character by casting
        /// it, for example (short)'-' gives 45.
        /// </summary>
        [DispIdAttribute(231)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString([In()] ztvFileAttr Attr, [In()] short PadChar);
        
        [DispIdAttribute(234)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispIdAttribute(251)]
        void SetAttributeState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        [DispIdAttribute(252)]
        void SetAttributeExState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        [DispIdAttribute(-552)]
        void AboutBox();
        
        [DispIdAttribute(291)]
        int Count();
        
        [DispIdAttribute(292)]
        bool GetAttributeState([In()] ztvFileAttr Attr);
        
        [DispIdAttribute(293)]
        bool GetAttributeExState([In()] ztvFileAttr Attr);
        
        [DispIdAttribute(294)]
        bool GetCompressMethodState([In()] ztvCompressMethod CM);
        
        [DispIdAttribute(295)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
        
        /// <summary>
        /// Both sizes arrive as strings rather than numbers, so the caller formats them before the
        /// call and the component parses them.
        /// </summary>
        [DispIdAttribute(296)]
        short CalcRatio([In()] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In()] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
        
        [DispIdAttribute(201)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetArchiveComment();
        
        [DispIdAttribute(202)]
        void SetArchiveComment([In()] [MarshalAs(UnmanagedType.BStr)] string Cmnt);
        
        [DispIdAttribute(219)]
        void SetFileComment([In()] [MarshalAs(UnmanagedType.BStr)] string FName, [In()] [MarshalAs(UnmanagedType.BStr)] string Cmnt);
        
        [DispIdAttribute(220)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileComment([In()] [MarshalAs(UnmanagedType.BStr)] string FName);
        
        [DispIdAttribute(244)]
        void SetFileCommentByIndex([In()] int Index, [In()] [MarshalAs(UnmanagedType.BStr)] string Cmnt);
        
        [DispIdAttribute(245)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileCommentByIndex([In()] int Index);
        
        [DispIdAttribute(281)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileNameByIndex([In()] int Index);
        
        [DispIdAttribute(282)]
        int GetCompressedFileCount();
        
        /// <summary>
        /// The buffer address travels as a plain int alongside its length. CRC and CompSize are
        /// filled in by the component and are meaningful only as the method's outputs.
        /// </summary>
        [DispIdAttribute(218)]
        bool CompressBufToClipboard([In()] int PtrBuf, [In()] int BufLen, [In()] ztvDeflateType Level, out int CRC, out int CompSize);
        
        [DispIdAttribute(235)]
        int CalcFileCRC32([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [DispIdAttribute(236)]
        int CalcBufCRC32([In()] int PtrBuf, [In()] int BufLen);
        
        [DispIdAttribute(238)]
        bool CompressFileToClipboard([In()] [MarshalAs(UnmanagedType.BStr)] string InFile, [In()] ztvDeflateType Level, out int CRC, out int CompSize);
        
        /// <summary>
        /// PtrBuf and BufLen are read on entry and overwritten on return. After the call they
        /// describe a buffer supplied by the component, not the one passed in.
        /// </summary>
        [DispIdAttribute(239)]
        void CompressBufToBuf([In()] [Out()] ref int PtrBuf, [In()] [Out()] ref int BufLen, [In()] ztvDeflateType Level, out int CRC);
        
        /// <summary>
        /// The parameters take the same address-and-length int pair that CompressBufToBuf hands
        /// back.
        /// </summary>
        [DispIdAttribute(241)]
        void FreeBuf([In()] int PtrBuf, [In()] int BufLen);
        
        [DispIdAttribute(224)]
        int GetEncryptionMethod();
        
        [DispIdAttribute(232)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetEncryptionMethodStr();
    }
    
    /// <summary>
    /// IZipXEvents is declared IDispatch-only, so the component reaches these methods through
    /// Invoke by DispId. Unlike in IZipX, member order here does not matter, but each DispId must
    /// match what the component fires. PreserveSig keeps each sink method's signature exactly as
    /// written.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("FEFD8FEB-10FA-4C3F-A3C6-B91B55B63979")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IZipXEvents
    {
        [PreserveSigAttribute()]
        [DispIdAttribute(216)]
        void OnTmpFileProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        /// <summary>
        /// Cancel is passed in and back out, so whatever the handler assigns before returning is
        /// what the component reads afterwards. The same applies to every ref bool in the events
        /// below.
        /// </summary>
        [PreserveSigAttribute()]
        [DispIdAttribute(214)]
        void OnTmpFileMoveBegin([In()] [MarshalAs(UnmanagedType.BStr)] string Archive, [In()] [MarshalAs(UnmanagedType.BStr)] string TempFileName, [In()] [Out()] ref bool Cancel);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(215)]
        void OnTmpFileMoveEnd();
        
        /// <summary>
        /// Extract is a per-file flag that the handler can change before the component proceeds
        /// with FileName.
        /// </summary>
        [PreserveSigAttribute()]
        [DispIdAttribute(201)]
        void OnBegin([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Count, [In()] [Out()] ref bool Extract);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(219)]
        void OnDeleteFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Count, [In()] int MaxCount);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(202)]
        void OnDiskWriteProtectErr([In()] [Out()] ref bool Abort);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(203)]
        void OnDiskInDrvErr([In()] [Out()] ref bool Abort);
        
        /// <summary>
        /// The DateTime is marshaled as an OLE Automation DATE. OverwriteMode is in/out, so the
        /// handler's choice of ztvOverwriteMode value goes back to the component.
        /// </summary>
        [PreserveSigAttribute()]
        [DispIdAttribute(204)]
        void OnDiskSpanFileExists([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] System.DateTime FileDate, [In()] [Out()] ref ztvOverwriteMode OverwriteMode);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(205)]
        void OnEnd([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool CRC_PASS);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(206)]
        void OnError([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeID, [In()] int ECode);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(221)]
        void OnRecurseDir([In()] [MarshalAs(UnmanagedType.BStr)] string Directory);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(208)]
        void OnInsertDisk([In()] [MarshalAs(UnmanagedType.BStr)] string VolumeName, [In()] [Out()] ref bool Cancel);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(209)]
        void OnNonWriteableArchive([In()] [MarshalAs(UnmanagedType.BStr)] string ArchiveFile, [In()] [Out()] ref bool WriteToFile);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(210)]
        void OnProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(211)]
        void OnRead([In()] int Offset, [In()] int Filenum);
        
        /// <summary>
        /// NewFileName is an in/out BSTR. A handler can replace the string and set Rename, and both
        /// values are returned to the caller.
        /// </summary>
        [PreserveSigAttribute()]
        [DispIdAttribute(212)]
        void OnRenameDupeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In()] [Out()] ref bool Rename);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(217)]
        void OnActivate();
        
        [PreserveSigAttribute()]
        [DispIdAttribute(218)]
        void OnDeactivate();
        
        [PreserveSigAttribute()]
        [DispIdAttribute(222)]
        void OnElapsedTime([In()] float ElapsedTime);
        
        /// <summary>
        /// The two file sizes arrive as strings and the attributes as raw ints, unlike the
        /// ztvFileAttr enum used by IZipX. A handler that compares them must convert them itself,
        /// then set Replace to return its decision.
        /// </summary>
        [PreserveSigAttribute()]
        [DispIdAttribute(213)]
        void OnReplaceFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string NewFileName, [In()] System.DateTime OldDate, [In()] System.DateTime NewDate, [In()] [MarshalAs(UnmanagedType.BStr)] string FileSize, [In()] [MarshalAs(UnmanagedType.BStr)] string NewFileSize, [In()] int Attr, [In()] int NewAttr, [In()] [Out()] ref bool Replace);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(220)]
        void OnFileScanStatus([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int FilesCount, [In()] [MarshalAs(UnmanagedType.BStr)] string FilesSize);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(223)]
        void OnClearDisk([In()] [MarshalAs(UnmanagedType.BStr)] string Drive, [In()] [MarshalAs(UnmanagedType.BStr)] string RequiredSpace, [In()] [MarshalAs(UnmanagedType.BStr)] string FreeSpace, [In()] [MarshalAs(UnmanagedType.BStr)] string TotalSpace, [In()] [Out()] ref bool Cancel);
        
        [PreserveSigAttribute()]
        [DispIdAttribute(207)]
        void OnExcludeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    /// <summary>
    /// Each delegate mirrors the parameter list and in/out markings of the event method with the
    /// same suffix, so a handler can be forwarded unchanged. ComVisible(false) keeps these delegate
    /// types out of anything exported to COM.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnDiskWriteProtectErrEventHandler([In()] [Out()] ref bool Abort);
    
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnDiskInDrvErrEventHandler([In()] [Out()] ref bool Abort);
    
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
    
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnReadEventHandler([In()] int Offset, [In()] int Filenum);
    
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnActivateEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnDeactivateEventHandler();
    
    [ComVisibleAttribute(false)]
    public delegate void IZipXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);
}
