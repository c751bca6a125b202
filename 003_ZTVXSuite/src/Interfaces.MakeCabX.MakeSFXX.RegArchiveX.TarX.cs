/*
 * Declares managed bindings for native COM components. The imported dual interfaces let the
 * runtime forward each call to the native object, with strings marshalled as BSTRs, so no member
 * here has a managed body. The dispatch-only event interfaces describe what the native side calls
 * back into. The delegate types repeat those event signatures for managed subscribers.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Kept out of COM type export. The parameterless signature fits events that carry no data.
    /// </summary>
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnActivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnDeactivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);
    
    /// <summary>
    /// Both progress values arrive as 16-bit shorts, so any widening or scaling happens in managed
    /// handlers.
    /// </summary>
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
    
    [ComVisible(false)]
    public delegate void IMakeCabXEvents_OnReadEventHandler([In()] int Offset, [In()] int Filenum);
    
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("56B6426E-E90C-444F-A6A8-B87A9D8459F2")]
    [ComImport()]
    public partial interface IMakeSFXX
    {
        
        /// <summary>
        /// With no InterfaceType attribute, a ComImport interface binds as dual, so early-bound
        /// calls use vtable slots in declaration order. Inserting, removing or reordering members
        /// here shifts every later slot away from the native layout.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CreateSfx();
        
        [DispId(205)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// -552 is the standard dispatch id for an ActiveX about box, so this slot reaches the
        /// control's own About dialog.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
        
        [DispId(277)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
    }
    
    [ComVisible(false)]
    public delegate void IMakeSFXXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);
    
    /// <summary>
    /// Marked dispatch-only, so the native side invokes these members by DispId through IDispatch
    /// and their order does not matter. Each DispId must still match the component's event ids.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("660AB505-348E-498B-806D-3D20D735EEEA")]
    [ComImport()]
    public interface IMakeSFXXEvents
    {
        
        /// <summary>
        /// PreserveSig keeps the native signature unchanged. With a void return, any HRESULT from
        /// this call is not turned into a managed exception.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnError([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeID, [In()] int ECode);
        
        /// <summary>
        /// OverwriteMode is passed by reference in both directions. A handler can replace the
        /// value, and the component reads back whatever it holds when the call returns.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnFileExists([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] System.DateTime FileDate, [In()] [Out()] ref ztvOverwriteMode OverwriteMode);
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnElapsedTime([In()] float ElapsedTime);
    }
    
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("ECE304E7-F859-4E14-9220-D66D676FCACE")]
    [ComImport()]
    public interface IRegArchiveX
    {
        
        [DispId(201)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Install();
        
        [DispId(202)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnInstall();
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CheckExtensions();
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
    }
    
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("0B13091A-6BF7-445D-881D-468E985E871C")]
    [ComImport()]
    public interface IRegArchiveXEvents
    {
        
        /// <summary>
        /// Cancel is an in/out reference, so a value a handler assigns is written back to the
        /// native caller. What the component then does with it is decided on the native side.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnAssociation([In()] [MarshalAs(UnmanagedType.BStr)] string Appname, [In()] [Out()] ref bool Cancel);
    }
    
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("756C67F6-9C14-4E5F-8FE4-4865E9E268AA")]
    [ComImport()]
    public partial interface ITarX
    {
        
        /// <summary>
        /// DispIds on this dual interface matter only to late-bound callers. Early-bound calls go
        /// by vtable position, so declaration order must stay as it is.
        /// </summary>
        [DispId(220)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Compress();
        
        [DispId(221)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool IsPasswordSupported([In()] ztvArcType ArcType);
        
        [DispId(231)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        [DispId(232)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString([In()] int Attr, [In()] short PadChar);
        
        [DispId(235)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// The enum is passed by value as its underlying integer, so its member values must match
        /// the native definitions.
        /// </summary>
        [DispId(251)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetAttributeState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        [DispId(252)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetAttributeExState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
        
        [DispId(294)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        
        [DispId(295)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetAttributeState([In()] ztvFileAttr Attr);
        
        [DispId(296)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetAttributeExState([In()] ztvFileAttr Attr);
        
        [DispId(297)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetCompressMethodState([In()] ztvCompressMethod CM);
        
        [DispId(298)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
        
        /// <summary>
        /// Both arguments cross as BSTR strings rather than numbers, and the result comes back as a
        /// 16-bit short.
        /// </summary>
        [DispId(299)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short CalcRatio([In()] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In()] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
}
