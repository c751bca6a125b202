/*
 * Declares COM interop contracts with no managed bodies. Every method is marked InternalCall on a
 * ComImport interface, so each call is forwarded by the runtime to the unmanaged object that
 * implements the interface GUID. The first interface is dispatch-only, so its calls are matched by
 * DispId alone. The other two are dual, so both their member order and their DispIds are part of
 * the binary contract. The ComVisible(false) delegates copy the signatures of several event
 * methods, so .NET handlers can take the same arguments. Nothing here holds state or enforces an
 * order of calls.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Because of InterfaceIsIDispatch, calls arrive only through IDispatch::Invoke keyed by
    /// DispId, so the numbers 201–221 are the contract and member order does not matter. Changing a
    /// DispId would route an event to the wrong method or leave it unhandled. The GUID must match
    /// the interface identifier in the component's type library.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("1E8AEF5B-40F2-4876-BF24-5D4FA3DAA8B5")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IArc2ArcXEvents
    {
        /// <summary>
        /// Every parameter is In only, so nothing written here flows back to the caller.
        /// PreserveSig, used on every event in this interface, keeps each signature exactly as
        /// declared instead of rewriting it into an HRESULT-returning form.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnError([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExtendedMsg, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string VolumeID, [System.Runtime.InteropServices.InAttribute()] int ECode);
        
        /// <summary>
        /// This is the parameterless start of the extract pair 202/203, and its signature matches
        /// the delegate at 99.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnExtractActivate();
        
        /// <summary>
        /// This closes the pair opened by DispId 202, and its signature matches the delegate at
        /// 102.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnExtractDeactivate();
        
        /// <summary>
        /// Extract carries both In and Out with ref, so whatever value the handler leaves in it is
        /// copied back to the component after the call returns. FileName and Count are passed in
        /// only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnExtractBegin([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] int Count, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool Extract);
        
        /// <summary>
        /// CRC_PASS is a bool that COM interop marshals by default as a VARIANT_BOOL, where true is
        /// -1 and false is 0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnExtractEnd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] bool CRC_PASS);
        
        /// <summary>
        /// This is the parameterless start of the compress pair 206/207, matching the delegate at
        /// 105.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnCompressActivate();
        
        /// <summary>
        /// This closes the compress pair, matching the delegate at 108.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(207)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnCompressDeactivate();
        
        /// <summary>
        /// The ref parameter is named Extract even on a compress event. Names do not take part in
        /// dispatch: binding is by DispId 208 and argument position, and the handler's final value
        /// is returned as at 26.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(208)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnCompressBegin([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] int Count, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool Extract);
        
        /// <summary>
        /// Same shape as OnExtractEnd at 205, with a file name in and a VARIANT_BOOL flag in, but
        /// under its own DispId 209.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(209)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnCompressEnd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] bool CRC_PASS);
        
        /// <summary>
        /// This is the parameterless start of the integrity pair 210/211, matching the delegate at
        /// 111.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(210)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnIntegrityActivate();
        
        /// <summary>
        /// This closes the integrity pair, matching the delegate at 114.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(211)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnIntegrityDeactivate();
        
        /// <summary>
        /// Unlike the extract and compress Begin events, this one takes only a file name and has no
        /// ref argument, so the handler cannot send any value back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(212)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnIntegrityBegin([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Unlike the extract and compress End events, this one carries no result flag. In this
        /// group, the only bool result travels on OnIntegrityStatus, DispId 214.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(213)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnIntegrityEnd([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// PassFail is passed in only, as a VARIANT_BOOL, alongside the file name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(214)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnIntegrityStatus([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] bool PassFail);
        
        /// <summary>
        /// doUnTar is ref with In and Out, so the handler's assignment is marshaled back to the
        /// component when the call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(215)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnNestedTarFile([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool doUnTar);
        
        /// <summary>
        /// OverwriteMode is an in/out enum. The component supplies a value and receives whatever
        /// ztvOverwriteMode value the handler leaves in it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(216)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnFileExists([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref ztvOverwriteMode OverwriteMode);
        
        /// <summary>
        /// Both values are 16-bit signed shorts, limited to the range -32768 to 32767, and are
        /// passed in only. The delegate at 117 uses exactly these types.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(217)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnProgress([System.Runtime.InteropServices.InAttribute()] short ProgressByFile, [System.Runtime.InteropServices.InAttribute()] short ProgressByArchive);
        
        /// <summary>
        /// Password is an in/out BSTR, so a new string assigned by the handler is marshaled back to
        /// the component as a fresh BSTR. TryAgain is an in/out bool returned the same way.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(218)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnGetPassword([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Password, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool TryAgain);
        
        /// <summary>
        /// VolumeName and Cancel are both In and Out, so the handler can replace the name and set
        /// the flag. VolumeID and fExists are passed in only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(219)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnNextVolume([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string VolumeName, [System.Runtime.InteropServices.InAttribute()] int VolumeID, [System.Runtime.InteropServices.InAttribute()] bool fExists, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref bool Cancel);
        
        /// <summary>
        /// The file name is passed in only, and the handler has no way to answer through this call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(220)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnRemoveTempfile([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// The single float is passed in only. The delegates at 120 and 203 both mirror this
        /// signature.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(221)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig|System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OnElapsedTime([System.Runtime.InteropServices.InAttribute()] float ElapsedTime);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of any exported type library. They exist only so
    /// managed handlers share each event's exact parameter list.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnExtractActivateEventHandler();
    
    /// <summary>
    /// This delegate is parameterless, like the event at DispId 203.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnExtractDeactivateEventHandler();
    
    /// <summary>
    /// This delegate is parameterless, like the event at DispId 206.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnCompressActivateEventHandler();
    
    /// <summary>
    /// This delegate is parameterless, like the event at DispId 207.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnCompressDeactivateEventHandler();
    
    /// <summary>
    /// This delegate is parameterless, like the event at DispId 210.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnIntegrityActivateEventHandler();
    
    /// <summary>
    /// This delegate is parameterless, like the event at DispId 211.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnIntegrityDeactivateEventHandler();
    
    /// <summary>
    /// The parameter types must stay short and short to match OnProgress. Widening them here would
    /// make the delegate's signature differ from the event's.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnProgressEventHandler([System.Runtime.InteropServices.In()] short ProgressByFile, [System.Runtime.InteropServices.In()] short ProgressByArchive);
    
    /// <summary>
    /// This delegate takes a single float, matching OnElapsedTime at DispId 221.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArc2ArcXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In()] float ElapsedTime);
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("25FDAD41-93F0-47E6-A9F5-A9D017508289")]
    public partial interface IArchiveEditorX
    {
        /// <summary>
        /// The enclosing interface is dual (FDual). Early-bound callers use vtable slots in
        /// declaration order, while late-bound callers use DispIds, so reordering members breaks
        /// vtable calls even if every DispId stays correct. No method here has PreserveSig, so a
        /// failing HRESULT from the component surfaces as a managed exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ArchiveChanged();
        
        /// <summary>
        /// Three BSTR inputs are passed in, and the int result comes back as the method's managed
        /// return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int BatchRenameFiles([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string OldSpec, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string NewSpec, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Path);
        
        /// <summary>
        /// DispId 270 is out of numeric sequence with its neighbours. Late binding uses the ID,
        /// while the vtable slot follows this member's position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(270)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetFileCount();
        
        /// <summary>
        /// The int Index is passed by value, and the result comes back as a VARIANT_BOOL mapped to
        /// a managed bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RestoreRecord([System.Runtime.InteropServices.In()] int Index);
        
        /// <summary>
        /// This takes no arguments and returns nothing, so the only failure signal is an exception
        /// raised from a failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CommitUpdates();
        
        /// <summary>
        /// This has the same shape as CommitUpdates at DispId 204: no arguments, no return value,
        /// and failure reported only as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RollBack();
        
        /// <summary>
        /// DispId -552 is the standard ActiveX DISPID_ABOUTBOX identifier, and it must stay at that
        /// value for containers to find the method.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// The bool result is marshaled from a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(278)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsInitialized();
        
        /// <summary>
        /// This reads the flag that SetAttributeState at DispId 232 writes. The two members use
        /// unrelated IDs, and each must keep its own.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(280)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetAttributeState([System.Runtime.InteropServices.In()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// The BSTR return value is converted to a managed string by the marshaller. The same name
        /// on IArchiveSplitterX uses DispId 218, not 282.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(282)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetZtvStr([System.Runtime.InteropServices.In()] int Code);
        
        /// <summary>
        /// get_FileName and set_FileName share DispId 283 and carry SpecialName, so they form one
        /// indexed property. IDispatch tells the two apart by property-get versus property-put
        /// invoke flags, not by separate IDs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(283)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_FileName([System.Runtime.InteropServices.In()] int Index);
        
        /// <summary>
        /// This is the put half of DispId 283, with Index followed by Value in that order, and
        /// Value passed as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(283)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_FileName([System.Runtime.InteropServices.In()] int Index, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
        
        /// <summary>
        /// A DateTime return value is marshaled by default from an OLE Automation DATE. That DATE
        /// is a double counting days since 30 December 1899, so precision is limited compared with
        /// DateTime ticks.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(285)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        System.DateTime get_FileDateTime([System.Runtime.InteropServices.In()] int Index);
        
        /// <summary>
        /// This is the put half of DispId 285, and Value is converted to an OLE Automation DATE on
        /// the way out.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(285)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        void set_FileDateTime([System.Runtime.InteropServices.In()] int Index, [System.Runtime.InteropServices.In()] System.DateTime Value);
        
        /// <summary>
        /// This is a per-index counterpart to the archive-wide ArchiveChanged at DispId 201, and
        /// both return a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(287)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool RecordChanged([System.Runtime.InteropServices.In()] int Index);
        
        /// <summary>
        /// Attr and Value are both passed in only, and the method returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(232)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetAttributeState([System.Runtime.InteropServices.In()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.In()] bool Value);
        
        /// <summary>
        /// This takes no arguments, and as with the other void members, any failure arrives only as
        /// an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartEdit();
    }
    
    /// <summary>
    /// This delegate is hidden from COM, like the ones above, and has the same float signature as
    /// the delegate at 120.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IArchiveEditorXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In()] float ElapsedTime);
    
    /// <summary>
    /// The interface is dual, as IArchiveEditorX is, so both the declaration order of its members
    /// and their DispIds must stay fixed.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.GuidAttribute("28B31F4D-CC84-4AEC-B0A5-9B4231AAC3E6")]
    public interface IArchiveSplitterX
    {
        /// <summary>
        /// This takes no arguments and returns nothing, so a failing HRESULT is raised as an
        /// exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Activate();
        
        /// <summary>
        /// The count comes back as an int. GetNumberOfVolumesStr at DispId 214 returns the same
        /// kind of information as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(209)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetNumberOfVolumes();
        
        /// <summary>
        /// The BSTR return value is converted to a managed string, and the result is not parsed
        /// here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(214)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetNumberOfVolumesStr();
        
        /// <summary>
        /// This returns a BSTR, which the marshaller converts into a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetSizeOfArchiveStr();
        
        /// <summary>
        /// This is also a BSTR return, under DispId 203, with no numeric counterpart declared on
        /// this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetVolumeSizeInBytesStr();
        
        /// <summary>
        /// The ztvArcType value is passed in only, and the answer comes back as a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(223)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsArcSplitable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// This takes no arguments and returns a BSTR that becomes a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(213)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// This is the standard about-box DispId -552, the same as on IArchiveEditorX.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// This shares its name with IArchiveEditorX.GetZtvStr but uses DispId 218. A late-bound
        /// call must use the ID of the interface actually held.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(218)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetZtvStr([System.Runtime.InteropServices.In()] int Code);
    }
}
