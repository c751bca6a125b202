/*
 * Declares managed COM interop views of two dual interfaces, two dispatch-only event interfaces,
 * and a set of delegates. IZipSearchX and IZipSplitGlueX are dual interfaces whose calls the
 * runtime forwards to the unmanaged object. IZipRunXEvents and IZipSearchXEvents are reached only
 * through IDispatch::Invoke, keyed by each member's DispId. No method has a managed body:
 * ComImport together with InternalCall leaves every implementation to the COM object. The
 * ComVisible(false) delegates repeat the parameter lists of several event members for use on the
 * managed side.
 */
namespace ZTVXSuite
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    
    
    /// <summary>
    /// The Guid must equal the dispinterface IID in the component's type library. Because the
    /// interface is IDispatch-only, each member is bound by its DispId rather than by its position,
    /// so changing a DispId breaks the link even if the name stays.
    /// </summary>
    [ComImport()]
    [Guid("77C91E4C-8335-4456-A8A6-15D843301137")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IZipRunXEvents {
        
        /// <summary>
        /// PreserveSig keeps the raw COM signature, so the runtime does not turn a return status
        /// into an exception. Every event member in this file carries the same PreserveSig and
        /// InternalCall pair.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractActivate();
        
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractDeactivate();
        
        /// <summary>
        /// Extract is marshalled in both directions, so a handler can assign it and the new value
        /// goes back to the caller. FileName and Count arrive as input only.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractBegin([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [In()] int Count, [In()] [Out()] ref bool Extract);
        
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractEnd([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [In()] bool CRC_PASS);
        
        /// <summary>
        /// NewFileName and OverwriteMode are both in/out. A handler may replace the BSTR with a new
        /// string and change the mode, and the caller reads both after the call returns.
        /// </summary>
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractFileExists([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string NewFileName, [In()] [Out()] ref ztvOverwriteMode OverwriteMode);
        
        /// <summary>
        /// VolumeName is an in/out BSTR and Cancel an in/out bool, so the handler can hand back a
        /// different name or set Cancel. VolumeID and fExists are read-only.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnNextVolume([MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string VolumeName, [In()] int VolumeID, [In()] bool fExists, [In()] [Out()] ref bool Cancel);
        
        /// <summary>
        /// Password and TryAgain travel back to the caller after the handler returns. FileName is
        /// input only.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetPassword([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string Password, [In()] [Out()] ref bool TryAgain);
        
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnActivate();
        
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnDeactivate();
        
        /// <summary>
        /// VolumeID here is a BSTR, unlike the int VolumeID of OnNextVolume, so code shared between
        /// the two handlers cannot reuse the same parameter type.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnError([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [MarshalAs(UnmanagedType.BStr)] [In()] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr)] [In()] string VolumeID, [In()] int ECode);
        
        /// <summary>
        /// Both progress values arrive as 16-bit shorts, the same pair that
        /// IZipRunXEvents_OnExtractProgressEventHandler declares.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExtractProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        [DispId(212)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnRemoveTempfile([MarshalAs(UnmanagedType.BStr)] [In()] string FileName);
        
        [DispId(213)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnElapsedTime([In()] float ElapsedTime);
    }

    /// <summary>
    /// ComVisible(false) keeps these delegates out of any type library exported from the assembly.
    /// Each delegate copies the parameter list of the event member whose name forms its suffix.
    /// </summary>
    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);

    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnExtractActivateEventHandler();

    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnExtractDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IZipRunXEvents_OnExtractProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);
    
    [ComImport()]
    [Guid("FD22325F-8344-41AD-A1FC-85F380650C78")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public partial interface IZipSearchX {
        
        /// <summary>
        /// IZipSearchX has no InterfaceType attribute, so it is treated as dual. Besides the
        /// DispIds, early-bound calls rely on vtable slots that follow declaration order, so
        /// reordering members misaligns them.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Search();
        
        /// <summary>
        /// Without PreserveSig, a failing status from the component surfaces as a COMException
        /// instead of being returned.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetSearchTypeState([In()] ztvSearchTypes SearchType, [In()] bool Value);
        
        /// <summary>
        /// The BSTR result is converted into a managed string that the caller receives as the
        /// method's return value.
        /// </summary>
        [DispId(227)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        
        [DispId(231)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([MarshalAs(UnmanagedType.BStr)] [In()] string FileName);
        
        [DispId(248)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetAttributeState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        [DispId(249)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetAttributeExState([In()] ztvFileAttr Attr, [In()] bool Value);
        
        /// <summary>
        /// DispId -552 is the standard ActiveX id for the About dialog, so containers can call it
        /// without knowing the interface.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// Takes the same ztvFileAttr argument as SetAttributeState at DispId 248 and returns a
        /// bool.
        /// </summary>
        [DispId(292)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetAttributeState([In()] ztvFileAttr Attr);
        
        /// <summary>
        /// Takes the same ztvFileAttr argument as SetAttributeExState at DispId 249.
        /// </summary>
        [DispId(293)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetAttributeExState([In()] ztvFileAttr Attr);
        
        /// <summary>
        /// Takes the same ztvSearchTypes argument as SetSearchTypeState at DispId 203.
        /// </summary>
        [DispId(294)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetSearchTypeState([In()] ztvSearchTypes SearchType);
        
        /// <summary>
        /// Maps an int code to a BSTR. IZipSplitGlueX declares the same signature under DispId 203,
        /// and each interface binds its own id.
        /// </summary>
        [DispId(295)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
    }
    
    /// <summary>
    /// Like IZipRunXEvents, this is a dispinterface, so DispIds alone decide which member a call
    /// reaches.
    /// </summary>
    [ComImport()]
    [Guid("BEC8A909-357F-4F14-BA11-B979B6393BA4")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IZipSearchXEvents {
        
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnActivate();
        
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnChangeDir([MarshalAs(UnmanagedType.BStr)] [In()] string Dir);
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnChangeSearchFile([MarshalAs(UnmanagedType.BStr)] [In()] string FileName);
        
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnDeactivate();
        
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnError([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [MarshalAs(UnmanagedType.BStr)] [In()] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr)] [In()] string VolumeID, [In()] int ECode);
        
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnExcludeFile([MarshalAs(UnmanagedType.BStr)] [In()] string FileName);
        
        /// <summary>
        /// Cancel is in/out, so a value the handler assigns is returned to the caller.
        /// OnGetZipNextDisk and OnGetZipLastDisk use the same pattern.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetZipFirstDisk([In()] [Out()] ref bool Cancel);
        
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetZipNextDisk([MarshalAs(UnmanagedType.BStr)] [In()] string VolumeName, [In()] [Out()] ref bool Cancel);
        
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetZipLastDisk([In()] [Out()] ref bool Cancel);
        
        /// <summary>
        /// FileName and Offset are input only; the handler cannot send anything back from this
        /// call.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnMatch([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [In()] int Offset);
        
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnMatchInFile([MarshalAs(UnmanagedType.BStr)] [In()] string SearchFile);
        
        /// <summary>
        /// SearchThisFile is the only in/out parameter, letting the handler return a bool for the
        /// file being announced.
        /// </summary>
        [DispId(212)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnSearchBegin([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [In()] int Count, [In()] [Out()] ref bool SearchThisFile);
        
        [DispId(213)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnSearchEnd([In()] int matches);
        
        /// <summary>
        /// Files, matches and Bytes are all 32-bit ints.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnFinish([In()] int Files, [In()] int matches, [In()] int Bytes);
        
        [DispId(215)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGetPassword([MarshalAs(UnmanagedType.BStr)] [In()] string FileName, [MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string Password, [In()] [Out()] ref bool TryAgain);
        
        [DispId(216)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnNextVolume([MarshalAs(UnmanagedType.BStr)] [In()] [Out()] ref string VolumeName, [In()] int VolumeID, [In()] bool fExists, [In()] [Out()] ref bool Cancel);
        
        /// <summary>
        /// DispId 218 appears before 217, which is harmless for a dispinterface because Invoke
        /// dispatches by id, not by order.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnProgress([In()] short ProgressByFile, [In()] short ProgressByArchive);
        
        [DispId(217)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnElapsedTime([In()] float ElapsedTime);
    }

    /// <summary>
    /// These delegates also stay out of exported type libraries and copy the parameter lists of the
    /// IZipSearchXEvents members named in their suffixes.
    /// </summary>
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnElapsedTimeEventHandler([In()] float ElapsedTime);

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnFinishEventHandler([In()] int Files, [In()] int matches, [In()] int Bytes);

    /// <summary>
    /// Cancel is passed by reference, so an assignment made inside a handler is visible to whoever
    /// invoked the delegate.
    /// </summary>
    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnGetZipFirstDiskEventHandler([In()] [Out()] ref bool Cancel);

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnGetZipLastDiskEventHandler([In()] [Out()] ref bool Cancel);

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnProgressEventHandler([In()] short ProgressByFile, [In()] short ProgressByArchive);

    [ComVisible(false)]
    public delegate void IZipSearchXEvents_OnSearchEndEventHandler([In()] int matches);
    
    [ComImport()]
    [Guid("965DDE22-9D00-45DC-A934-226F34083290")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public partial interface IZipSplitGlueX {

        /// <summary>
        /// The int is the method's return value; with no PreserveSig, a failing status from the
        /// component is raised as a COMException instead.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GlueArchive();

        /// <summary>
        /// Uses the same standard About-dialog id as IZipSearchX.AboutBox.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>
        /// Same signature as IZipSearchX.GetZtvStr but under DispId 203, so the two are bound
        /// independently.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
    }
}
