/*
 * Declares COM interop types for an archiving component: an event interface the component calls
 * back on, delegate types for some of those events, and a dual interface of methods managed code
 * calls. Each member has a DispId, which is how calls made through IDispatch find the member, so
 * the numbers must match the component's type library. Because of the InternalCall/Runtime
 * markings there are no managed bodies, and the runtime forwards each call to the COM object.
 * Strings cross as BSTRs, and ref parameters on events carry the handler's answer back to the
 * component.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    /// <summary>
    /// Dispatch-only sink, so the component calls each event by DispId through IDispatch::Invoke,
    /// and the order of members here has no effect on binding. PreserveSig keeps every signature as
    /// written.
    /// </summary>
    [ComImport, Guid("41B9A400-29B4-49F6-AE72-DD5FD3259A07"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface ILhaXEvents
    {
        /// <summary>
        /// Extract is in/out, so the value the handler leaves in it is marshaled back; that is how
        /// a handler answers for this file before work on it starts.
        /// </summary>
        [DispId(0xcb), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OnBegin([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In, Out] ref bool Extract);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xd7)]
        void OnDeleteFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In] int MaxCount);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xcc)]
        void OnEnd([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xcd)]
        void OnError([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In, MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);
        /// <summary>
        /// WriteToFile comes back to the component after the handler returns, so the handler's
        /// choice is what the component acts on.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xc9)]
        void OnNonWriteableArchive([In, MarshalAs(UnmanagedType.BStr)] string ArchiveFile, [In, Out] ref bool WriteToFile);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xd9)]
        void OnRecurseDir([In, MarshalAs(UnmanagedType.BStr)] string Directory);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xca), PreserveSig]
        void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xce)]
        void OnRead([In] int Offset, [In] int Filenum);
        /// <summary>
        /// NewFileName is an in/out BSTR, so a string the handler assigns replaces the one passed
        /// in when control returns.
        /// </summary>
        [DispId(0xcf), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnRenameFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
        /// <summary>
        /// Both the new name and the Rename flag are returned to the component, so a handler sets
        /// the name and the flag together.
        /// </summary>
        [DispId(0xd0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OnRenameDupeFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In, Out] ref bool Rename);
        /// <summary>
        /// DispId 210 is written in decimal and equals 0xd2, which falls between the
        /// OnRenameDupeFile (0xd0) and OnTmpFileMoveEnd (0xd3) IDs. Cancel is returned to the
        /// component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(210), PreserveSig]
        void OnTmpFileMoveBegin([In, MarshalAs(UnmanagedType.BStr)] string Archive, [In, MarshalAs(UnmanagedType.BStr)] string TempFileName, [In, Out] ref bool Cancel);
        [DispId(0xd3), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnTmpFileMoveEnd();
        [DispId(0xd4), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnTmpFileProgress([In] short ProgressByFile, [In] short ProgressByArchive);
        [DispId(0xd5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void OnActivate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xd6), PreserveSig]
        void OnDeactivate();
        [DispId(0xda), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnElapsedTime([In] float ElapsedTime);
        /// <summary>
        /// File sizes arrive as strings, not numbers, while the dates are marshaled as DateTime.
        /// Replace is in/out like the other answer flags; [Out, In] and [In, Out] mean the same.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xd1), PreserveSig]
        void OnReplaceFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, MarshalAs(UnmanagedType.BStr)] string NewFileName, [In] DateTime OldDate, [In] DateTime NewDate, [In, MarshalAs(UnmanagedType.BStr)] string FileSize, [In, MarshalAs(UnmanagedType.BStr)] string NewFileSize, [In] int Attr, [In] int NewAttr, [Out, In] ref bool Replace);
        /// <summary>
        /// FilesSize is also a string, so parse it before doing any arithmetic.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xd8)]
        void OnFileScanStatus([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int FilesCount, [In, MarshalAs(UnmanagedType.BStr)] string FilesSize);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0xdb)]
        void OnExcludeFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// Seven delegate types are declared here, each matching an ILhaXEvents member that has no
    /// string or ref parameter. ComVisible(false) keeps them out of what COM sees.
    /// </summary>
    [ComVisible(false)]
    public delegate void ILhaXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnReadEventHandler([In] int Offset, [In] int Filenum);

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnTmpFileMoveEndEventHandler();

    [ComVisible(false)]
    public delegate void ILhaXEvents_OnTmpFileProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    [ComImport, Guid("4064D514-A6CB-42A1-8AD0-5F3E6119130D"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public partial interface IMakeCabX
    {
        /// <summary>
        /// Dual interface, so callers may bind by vtable slot or by DispId, and on the vtable path
        /// the order of members must match the component's layout. Without PreserveSig, a failing
        /// HRESULT is raised as an exception and the declared return type is the retval.
        /// </summary>
        [DispId(0xdf), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Compress();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xe0)]
        bool IsPasswordSupported([In] ztvArcType ArcType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xec)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        /// <summary>
        /// The pad character is passed as a short rather than a char, so callers cast it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xed)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString([In] ztvFileAttr Attr, [In] short PadChar);
        /// <summary>
        /// DispId 240 is decimal and equals 0xf0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(240)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0x101), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(0x102), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        /// <summary>
        /// This DispId is negative, unlike the others. It must stay exactly as given.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
        [DispId(0x12b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        /// <summary>
        /// DispId 300 is decimal and equals 0x12c, which sits between Count (0x12b) and
        /// GetAttributeExState (0x12d).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(300)]
        bool GetAttributeState([In] ztvFileAttr Attr);
        [DispId(0x12d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetAttributeExState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12e)]
        bool GetCompressMethodState([In] ztvCompressMethod CM);
        [DispId(0x12f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
        /// <summary>
        /// Both sizes are passed as BSTRs, the same string form the events use for sizes, and the
        /// result comes back as a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x130)]
        short CalcRatio([In, MarshalAs(UnmanagedType.BStr)] string Pkd, [In, MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
}
