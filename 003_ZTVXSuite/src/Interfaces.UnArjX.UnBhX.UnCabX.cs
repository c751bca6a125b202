#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Pure IDispatch sink: the component reaches each method through Invoke by DispId, so the ids
    /// must match the component exactly, while declaration order does not matter. PreserveSig keeps
    /// each native signature exactly as written, with no hidden HRESULT return.
    /// </summary>
    [ComImport()]
    [Guid("E50ACB65-9F96-4E0A-82C4-504DDF1CAC2D")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IUnArjXEvents
    {
        
        /// <summary>
        /// Takes no arguments, so it carries no data beyond the fact that it was called.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnActivate();
        
        /// <summary>
        /// Extract is in/out, so the value the handler leaves in it travels back to the component;
        /// FileName and Count are passed in only.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnBegin([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Count, [In()] [Out()] ref bool Extract);
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnDeactivate();
        
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnEnd([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool CRC_PASS);
        
        /// <summary>
        /// All four values are in-only. VolumeID is a string here, while OnNextVolume below takes
        /// VolumeID as an int.
        /// </summary>
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnError([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeID, [In()] int ECode);
        
        /// <summary>
        /// NewFileName and OverwriteMode are in/out, so the handler's choice of name and mode is
        /// returned to the component. FSize is a 32-bit int, and FDate is marshalled as a COM DATE
        /// converted to DateTime.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnFileExists([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In()] int FSize, [In()] System.DateTime FDate, [In()] [Out()] ref ztvOverwriteMode OverwriteMode);
        
        /// <summary>
        /// Both Password and TryAgain are written back to the component, so the handler can supply
        /// a password and set the flag in the same call.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnGetPassword([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Password, [In()] [Out()] ref bool TryAgain);
        
        /// <summary>
        /// Both progress values arrive as 16-bit shorts.
        /// </summary>
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        /// <summary>
        /// VolumeName and Cancel are in/out; VolumeID and fExists are in-only.
        /// </summary>
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnNextVolume([In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string VolumeName, [In()] int VolumeID, [In()] bool fExists, [In()] [Out()] ref bool Cancel);
        
        /// <summary>
        /// DispId 211 is declared ahead of 210; this is harmless on an IDispatch-only interface,
        /// where calls match by id rather than by position.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnRenameFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
        
        /// <summary>
        /// ElapsedTime is a single-precision float.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnElapsedTime([In()] float ElapsedTime);
        
        /// <summary>
        /// All input and no by-ref parameter, so the handler cannot send anything back.
        /// </summary>
        [DispId(212)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnExcludeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    
    [ComImport()]
    [Guid("29585C18-C619-452D-B4ED-D629414C8102")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IUnBhX
    {
        
        /// <summary>
        /// With no InterfaceType attribute the interface is dual, so early-bound callers go through
        /// vtable slots in declaration order. Reordering, inserting or removing members here would
        /// shift those slots away from the component's layout. Extract returns an int.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Extract();
        
        [DispId(219)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// Takes a file name as a BSTR and returns the component's answer as a BSTR.
        /// </summary>
        [DispId(223)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// -552 is the standard COM DISPID_ABOUTBOX id.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
        
        [DispId(281)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        
        /// <summary>
        /// Takes an int code and returns a BSTR string.
        /// </summary>
        [DispId(284)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
        
        [DispId(286)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExtractToString();
        
        /// <summary>
        /// UnmanagedType.Struct on an object return marshals it as a VARIANT, so the caller
        /// receives whatever managed value that variant converts to.
        /// </summary>
        [DispId(287)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ExtractToMem();
        
        /// <summary>
        /// The destination address is passed as a 32-bit int together with a BSTR name; nothing is
        /// returned.
        /// </summary>
        [DispId(271)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ExtractToPointer([In()] [MarshalAs(UnmanagedType.BStr)] string FName, [In()] int Ptr);
    }
    
    
    /// <summary>
    /// The method names match IUnArjXEvents, but most DispIds differ, so one sink cannot serve
    /// both. For example, OnDeactivate is 201 here and 203 there, and OnActivate is 210 here and
    /// 201 there.
    /// </summary>
    [ComImport()]
    [Guid("30D027B5-8B10-4E98-9ED4-CEA1D281A88C")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IUnBhXEvents
    {
        
        /// <summary>
        /// DispId 201 here belongs to OnActivate in IUnArjXEvents, so ids must not be copied from
        /// one interface to the other.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnDeactivate();
        
        /// <summary>
        /// Uses the same two short values as the other interface, under DispId 202 instead of 208.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        /// <summary>
        /// Extract is in/out, as in IUnArjXEvents, but under DispId 203.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnBegin([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] int Count, [In()] [Out()] ref bool Extract);
        
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnEnd([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool CRC_PASS);
        
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnError([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeID, [In()] int ECode);
        
        /// <summary>
        /// Same by-ref contract as the other interface: NewFileName and OverwriteMode are returned
        /// to the component.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnFileExists([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In()] int FSize, [In()] System.DateTime FDate, [In()] [Out()] ref ztvOverwriteMode OverwriteMode);
        
        /// <summary>
        /// Password and TryAgain are written back to the component.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnGetPassword([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Password, [In()] [Out()] ref bool TryAgain);
        
        /// <summary>
        /// DispId 209 here is used by OnNextVolume in IUnArjXEvents; this interface declares no
        /// OnNextVolume.
        /// </summary>
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnRenameFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
        
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnElapsedTime([In()] float ElapsedTime);
        
        /// <summary>
        /// Placed near the end with DispId 210, although IUnArjXEvents uses 201 for the same name.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnActivate();
        
        /// <summary>
        /// DispId 211 belongs to OnRenameFile in IUnArjXEvents, so the ids match only per
        /// interface.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnExcludeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    
    [ComImport()]
    [Guid("D0ED461E-B6E1-4B5D-A80D-F07F8343853F")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IUnCabX
    {
        
        /// <summary>
        /// Same member list and order as IUnBhX, so its vtable layout matches. Only three ids
        /// differ: Extract 208, ArcTypeName 217 and GetFileType 221, where IUnBhX uses 211, 219 and
        /// 223.
        /// </summary>
        [DispId(208)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Extract();
        
        [DispId(217)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        [DispId(221)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX, the same as in IUnBhX.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
        
        [DispId(281)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Count();
        
        [DispId(284)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
        
        [DispId(286)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExtractToString();
        
        /// <summary>
        /// The VARIANT marshalling matches IUnBhX.ExtractToMem.
        /// </summary>
        [DispId(287)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ExtractToMem();
        
        /// <summary>
        /// The address is again a 32-bit int alongside the BSTR name.
        /// </summary>
        [DispId(271)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ExtractToPointer([In()] [MarshalAs(UnmanagedType.BStr)] string FName, [In()] int Ptr);
    }
    
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of any exported type library. Each delegate
    /// copies the signature of a callback that has no by-ref parameters, so its handler has nothing
    /// to return.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnActivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnDeactivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);
    
    /// <summary>
    /// Parameter types and order match IUnArjXEvents.OnProgress, two shorts, so a handler of this
    /// type fits that callback's signature.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnArjXEvents_OnProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
    
    /// <summary>
    /// The IUnBhX set mirrors the same four callbacks; the delegate signatures match even though
    /// the DispIds differ between the two event interfaces.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnActivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnDeactivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);
    
    /// <summary>
    /// Matches IUnBhXEvents.OnProgress: two shorts in the same order.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnBhXEvents_OnProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
}
