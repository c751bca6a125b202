/*
 * Declares managed views of COM interfaces so .NET code can call the extraction components behind
 * IUnSFXX and IUnTarX and receive their IUnRarXEvents, IUnSFXXEvents and IUnTarXEvents callbacks.
 * None of the methods has a managed body: they are InternalCall with runtime-supplied code, so
 * each call is routed by the runtime through a COM proxy to the unmanaged object. The two dual
 * interfaces are called through their vtable, so their member order matters. The three event
 * interfaces are pure IDispatch, so calls on them are matched by DispId alone. The delegates give
 * managed handler signatures for four of the events and are hidden from COM.
 */
namespace ZTVXSuite {
    /// <summary>
    /// Event sink for the component that raises these callbacks; because it is
    /// InterfaceIsIDispatch, each event arrives as IDispatch::Invoke with the DispId below, so
    /// reordering members here changes nothing, but changing a DispId stops that event from
    /// reaching its handler.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.Guid("1969B6FA-4628-42A9-9C20-42EA1CD93804")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IUnRarXEvents {
        
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime means the runtime, not a method body, supplies
        /// the call, and PreserveSig keeps the signature exactly as declared instead of the
        /// runtime's HRESULT-rewritten form.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(201)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnActivate();
        
        /// <summary>
        /// Extract is passed by reference and marked In and Out, so the value the handler leaves in
        /// it is copied back to the COM caller after the handler returns; Count arrives as a plain
        /// 32-bit value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(202)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnBegin([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] int Count, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool Extract);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(203)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnDeactivate();
        
        /// <summary>
        /// Both arguments are inputs only; FileName is marshaled as a BSTR and CRC_PASS as a
        /// boolean, so nothing the handler does flows back to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(204)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnEnd([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] bool CRC_PASS);
        
        /// <summary>
        /// All three strings cross as BSTRs; VolumeID is a string here, while OnNextVolume in the
        /// same interface receives a VolumeID as an int, so the two must not be treated as the same
        /// type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(205)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnError([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExtendedMsg, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string VolumeID, [System.Runtime.InteropServices.In()] int ECode);
        
        /// <summary>
        /// NewFileName and OverwriteMode are both in-out, so a handler can supply a replacement
        /// name and a ztvOverwriteMode choice that are read back after the call; FSize is a 32-bit
        /// int and FDate crosses as a COM date.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(206)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnFileExists([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewFileName, [System.Runtime.InteropServices.In()] int FSize, [System.Runtime.InteropServices.In()] System.DateTime FDate, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref ztvOverwriteMode OverwriteMode);
        
        /// <summary>
        /// Password is an in-out BSTR and TryAgain an in-out boolean, so both values the handler
        /// writes are returned to the caller when the handler finishes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(207)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnGetPassword([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Password, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool TryAgain);
        
        /// <summary>
        /// Both progress values are 16-bit shorts, so anything stored from them is limited to the
        /// range -32768 to 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(208)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnProgress([System.Runtime.InteropServices.In()] short ProgressByFile, [System.Runtime.InteropServices.In()] short ProgressByArchive);
        
        /// <summary>
        /// VolumeName and Cancel are returned to the caller after the handler runs, while VolumeID
        /// and fExists are inputs only; unlike OnError, the volume id here is an int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(209)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnNextVolume([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string VolumeName, [System.Runtime.InteropServices.In()] int VolumeID, [System.Runtime.InteropServices.In()] bool fExists, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool Cancel);
        
        /// <summary>
        /// DispId 211 is declared before OnElapsedTime's 210; dispatch goes by DispId, so the order
        /// of declaration has no effect on which handler runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(211)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnRenameFile([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewFileName);
        
        /// <summary>
        /// The elapsed time arrives as a single-precision float and is input only.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(210)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnElapsedTime([System.Runtime.InteropServices.In()] float ElapsedTime);
        
        /// <summary>
        /// Carries only a file name as a BSTR, with no by-reference argument, so the handler cannot
        /// return anything through this event.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(212)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnExcludeFile([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// ComVisible(false) keeps this delegate out of what COM can see; it matches the parameterless
    /// OnActivate event so managed code can attach a handler of this shape.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnRarXEvents_OnActivateEventHandler();

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnRarXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// Mirrors OnElapsedTime's single float argument, so a handler bound through this delegate gets
    /// exactly the value the event carries.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnRarXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In()] float ElapsedTime);

    /// <summary>
    /// Takes the same two shorts as OnProgress in the same order, file value first and archive
    /// value second, so swapping them in a handler mixes up the two.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnRarXEvents_OnProgressEventHandler([System.Runtime.InteropServices.In()] short ProgressByFile, [System.Runtime.InteropServices.In()] short ProgressByArchive);

    /// <summary>
    /// FDual together with the default interface type makes this a dual interface: early-bound
    /// calls use vtable slots in declaration order, so inserting or moving a member shifts every
    /// later slot, and the Guid is the IID the runtime asks the object for on a cast.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.Guid("5D3DC3C2-1E94-4869-ACF1-737811AA9DCF")]
    public interface IUnSFXX {
        
        /// <summary>
        /// Takes no arguments and returns nothing; the runtime turns a failing HRESULT from this
        /// call into a managed exception because PreserveSig is absent.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(201)]
        void Activate();
        
        /// <summary>
        /// The BSTR result is marshaled into a managed string; without PreserveSig the COM
        /// out-parameter becomes this return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(204)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// DispId -552 is the standard reserved dispatch id for an about box, so late-bound hosts
        /// that look up that id find this member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(-552)]
        void AboutBox();
        
        /// <summary>
        /// Code goes in as a 32-bit int and the matching text comes back as a BSTR turned into a
        /// managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(276)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetZtvStr([System.Runtime.InteropServices.In()] int Code);
    }

    /// <summary>
    /// Event sink for IUnSFXX, dispatched purely through IDispatch by the DispIds below; it reuses
    /// ids 201 to 203 for different events than IUnRarXEvents, so handlers must be bound to the
    /// right sink interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.Guid("24CED1EB-D3BC-4EF9-8808-4960A248C469")]
    public interface IUnSFXXEvents {
        
        /// <summary>
        /// Unlike the other OnFileExists events, this one has no new-name or size argument; only
        /// OverwriteMode is in-out and goes back to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(201)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnFileExists([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] System.DateTime FileDate, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref ztvOverwriteMode OverwriteMode);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(202)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnError([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExtendedMsg, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string VolumeID, [System.Runtime.InteropServices.In()] int ECode);
        
        /// <summary>
        /// Carries a float duration, input only, under DispId 203.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(203)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnElapsedTime([System.Runtime.InteropServices.In()] float ElapsedTime);
    }

    /// <summary>
    /// Handler shape for IUnSFXXEvents.OnElapsedTime; it is a separate type from the IUnRarXEvents
    /// and IUnTarXEvents versions even though all three take the same single float.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnSFXXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In()] float ElapsedTime);

    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.Guid("CC490795-917C-4CB2-AC9F-C8BC6B80827D")]
    public partial interface IUnTarX {
        
        /// <summary>
        /// IUnTarX is dual like IUnSFXX, so slot order follows the members as written; Extract
        /// returns a plain int result, and with PreserveSig absent a failing HRESULT is raised as
        /// an exception rather than returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(210)]
        int Extract();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(218)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ArcTypeName();
        
        /// <summary>
        /// Both the file name argument and the result cross as BSTRs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(222)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetFileType([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(-552)]
        void AboutBox();
        
        /// <summary>
        /// Returns a 32-bit int count and takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(281)]
        int Count();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(284)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetZtvStr([System.Runtime.InteropServices.In()] int Code);
        
        /// <summary>
        /// The result is a BSTR marshaled into a managed string, so it is held in memory as one
        /// managed string object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(286)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ExtractToString();
        
        /// <summary>
        /// UnmanagedType.Struct on an object return means the result crosses as a COM VARIANT and
        /// arrives as whatever managed type the runtime maps that VARIANT to, so callers must test
        /// its runtime type before casting.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object ExtractToMem();
        
        /// <summary>
        /// Ptr is declared as a 32-bit int rather than a pointer-sized type, so it carries the
        /// caller's address as a 32-bit value; FName crosses as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(271)]
        void ExtractToPointer([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In()] int Ptr);
    }

    /// <summary>
    /// Event sink for IUnTarX delivered through IDispatch; it shares event names with IUnRarXEvents
    /// but gives them different DispIds, for example OnBegin is 202 there and 204 here, so the two
    /// cannot be swapped.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.Guid("718D8C1E-A83F-43DF-8735-4ED88E0FD800")]
    public interface IUnTarXEvents {
        
        /// <summary>
        /// Parameterless activation event under DispId 201; PreserveSig keeps the signature as
        /// declared.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(201)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnActivate();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(202)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnDeactivate();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(203)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnProgress([System.Runtime.InteropServices.In()] short ProgressByFile, [System.Runtime.InteropServices.In()] short ProgressByArchive);
        
        /// <summary>
        /// Extract is passed by reference in and out, so the handler's value decides what the
        /// caller reads back once the handler returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(204)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnBegin([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] int Count, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool Extract);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(205)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnEnd([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] bool CRC_PASS);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(206)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnError([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExtendedMsg, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string VolumeID, [System.Runtime.InteropServices.In()] int ECode);
        
        /// <summary>
        /// Same shape as the IUnRarXEvents version but under DispId 207; NewFileName and
        /// OverwriteMode are handed back to the caller after the handler runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(207)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnFileExists([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewFileName, [System.Runtime.InteropServices.In()] int FSize, [System.Runtime.InteropServices.In()] System.DateTime FDate, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref ztvOverwriteMode OverwriteMode);
        
        /// <summary>
        /// DispId 209 is declared before OnElapsedTime's 208, and since dispatch is by id the
        /// listing order does not matter; NewFileName is in-out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(209)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnRenameFile([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string NewFileName);
        
        /// <summary>
        /// Delivers a float duration under DispId 208, input only.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(208)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnElapsedTime([System.Runtime.InteropServices.In()] float ElapsedTime);
        
        /// <summary>
        /// Carries one BSTR file name under DispId 210 and returns nothing through its arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.DispId(210)]
        [System.Runtime.InteropServices.PreserveSig()]
        void OnExcludeFile([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// Parameterless handler shape for the IUnTarXEvents activation event, hidden from COM by
    /// ComVisible(false).
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnTarXEvents_OnActivateEventHandler();

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnTarXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// Same single-float shape as the other elapsed-time delegates but a distinct type, so a
    /// handler written for one cannot be passed where another is expected without conversion.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnTarXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In()] float ElapsedTime);

    /// <summary>
    /// Matches IUnTarXEvents.OnProgress argument for argument, two shorts with the file value
    /// first.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUnTarXEvents_OnProgressEventHandler([System.Runtime.InteropServices.In()] short ProgressByFile, [System.Runtime.InteropServices.In()] short ProgressByArchive);
}
