/*
 * Declares the COM interop surface for a file-finding component and a gzip component. Two dual
 * interfaces have methods that the runtime callable wrapper forwards to the underlying COM object,
 * and one IDispatch-only interface carries the calls that object makes back into sink code.
 * Delegate types mirror several of those callbacks. No method has a managed body, so every call
 * crosses into COM, with strings marshaled as BSTRs. A sink answers the component by writing to
 * the callbacks' ref parameters.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComVisible(false) keeps this delegate out of COM, and since it takes and returns nothing, a
    /// handler of this type receives no data.
    /// </summary>
    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnListBeginEventHandler();

    [ComVisible(false)]
    public delegate void IFileScanXEvents_OnListEndEventHandler();

    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), Guid("382794DD-162B-405B-B68D-A752EA148E54")]
    public partial interface IFindFileX
    {
        /// <summary>
        /// InternalCall with a DispId means the COM wrapper supplies the body. Because the
        /// interface is dual, each member's place in declaration order fixes its vtable slot, so
        /// members here must not be reordered or have new ones inserted between them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xca)]
        void Find();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd3)]
        string ArcTypeName();
        /// <summary>
        /// PadChar is a 16-bit short, and Attr is the ztvFileAttr enum here, whereas the IGZipX
        /// method of the same name takes a plain int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString([In] ztvFileAttr Attr, [In] short PadChar);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd7)]
        string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe8)]
        void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(0xe9), MethodImpl(MethodImplOptions.InternalCall)]
        void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        /// <summary>
        /// DispId -552 is the standard OLE DISPID_ABOUTBOX, the id containers use to ask a control
        /// to show its about dialog.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        /// <summary>
        /// 280 is decimal for 0x118, one below GetAttributeExState's 0x119. Ids in this file mix
        /// decimal and hex, and gaps between them are allowed.
        /// </summary>
        [DispId(280), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetAttributeState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x119)]
        bool GetAttributeExState([In] ztvFileAttr Attr);
        [DispId(0x11b), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
        [DispId(0x11c), MethodImpl(MethodImplOptions.InternalCall)]
        short CalcRatio([In, MarshalAs(UnmanagedType.BStr)] string Pkd, [In, MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }

    /// <summary>
    /// On this dispatch-only event interface the component calls members by DispId, so the ids must
    /// match what the component fires, while member order does not matter. Its ids overlap those of
    /// IFindFileX, where both use 0xca, and this is fine because each interface has its own id
    /// space.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("61A8C840-2144-40D8-95E6-73092138287D"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IFindFileXEvents
    {
        /// <summary>
        /// PreserveSig tells the runtime not to apply HRESULT-to-exception translation to these
        /// calls.
        /// </summary>
        [DispId(0xc9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnActivate();
        [DispId(0xca), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnDeactivate();
        [DispId(0xcb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnChangeDir([In, MarshalAs(UnmanagedType.BStr)] string Dir);
        [DispId(0xcc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnCurrentDir([In, MarshalAs(UnmanagedType.BStr)] string Dir);
        [DispId(0xcd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnCurrentFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xce)]
        void OnExtractActivate();
        /// <summary>
        /// Extract is passed in and out, so whatever value the handler leaves in it is marshaled
        /// back to the component when the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xcf)]
        void OnExtractBegin([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In, Out] ref bool Extract);
        [DispId(0xd0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractDeactivate();
        [DispId(0xd1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractEnd([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);
        /// <summary>
        /// DispId 210 is 0xd2, which continues the run from OnExtractEnd's 0xd1 to OnFoundFile's
        /// 0xd3.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(210)]
        void OnError([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In, MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);
        [DispId(0xd3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnFoundFile();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd4)]
        void OnCurrentArchive([In, MarshalAs(UnmanagedType.BStr)] string ArchiveFile);
        /// <summary>
        /// Password, as a BSTR, and TryAgain are both in/out, so one call lets the sink hand a
        /// string back and set the flag.
        /// </summary>
        [DispId(0xd5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetPassword([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string Password, [In, Out] ref bool TryAgain);
        /// <summary>
        /// Cancel is in/out, and the three disk callbacks share this pattern, with the next-disk
        /// callback also receiving a volume name as input.
        /// </summary>
        [DispId(0xd6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetZipFirstDisk([In, Out] ref bool Cancel);
        [DispId(0xd7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetZipNextDisk([In, MarshalAs(UnmanagedType.BStr)] string VolumeName, [In, Out] ref bool Cancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd8)]
        void OnGetZipLastDisk([In, Out] ref bool Cancel);
        [DispId(0xd9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xda)]
        void OnElapsedTime([In] float ElapsedTime);
    }

    /// <summary>
    /// These delegates mirror the event methods' signatures, including [In, Out] ref where the
    /// event has it, so handlers keep the ability to write back. They are hidden from COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnExtractActivateEventHandler();

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnExtractDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnFoundFileEventHandler();

    /// <summary>
    /// The ref bool Cancel is kept so that a handler's assignment reaches the caller instead of
    /// being lost on a copy.
    /// </summary>
    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnGetZipFirstDiskEventHandler([In, Out] ref bool Cancel);

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnGetZipLastDiskEventHandler([In, Out] ref bool Cancel);

    [ComVisible(false)]
    public delegate void IFindFileXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    [ComImport, Guid("D809BEC4-6AB8-4E10-ADE8-B4CF80331D0C"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IGZipX
    {
        /// <summary>
        /// This is also a dual interface, so declaration order fixes vtable slots and must be
        /// preserved. Compress hands its int result straight back from the COM object.
        /// </summary>
        [DispId(0xc9), MethodImpl(MethodImplOptions.InternalCall)]
        int Compress();
        [DispId(0xd7), MethodImpl(MethodImplOptions.InternalCall)]
        bool IsPasswordSupported([In] ztvArcType ArcType);
        [DispId(0xe3), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        /// <summary>
        /// Attr is a plain int here, unlike the ztvFileAttr parameters of the attribute-state
        /// methods below, so callers pass the numeric value directly.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0xe4), MethodImpl(MethodImplOptions.InternalCall)]
        string FileAttrToString([In] int Attr, [In] short PadChar);
        [DispId(0xe7), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0xf8), MethodImpl(MethodImplOptions.InternalCall)]
        void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf9)]
        void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
        [DispId(0x123), MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x124)]
        bool GetAttributeState([In] ztvFileAttr Attr);
        [DispId(0x125), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetAttributeExState([In] ztvFileAttr Attr);
        [DispId(0x126), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetCompressMethodState([In] ztvCompressMethod CM);
        [DispId(0x127), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
        /// <summary>
        /// Both arguments travel as BSTR strings rather than numbers, and the result comes back as
        /// a 16-bit short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x128)]
        short CalcRatio([In, MarshalAs(UnmanagedType.BStr)] string Pkd, [In, MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
}
