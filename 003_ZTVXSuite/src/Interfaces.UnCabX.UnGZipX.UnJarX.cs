/*
 * Declares the managed side of COM automation for archive extraction components: delegates that
 * match event signatures, two dispatch-only event sink interfaces, and two dual control
 * interfaces. The delegates give handler shapes for the parameterless and value-only events of
 * each sink. The sink interfaces list every event a component raises, each keyed by dispatch
 * identifier. No logic runs here; the interop runtime builds every call from the attributes, so
 * those attributes must stay in step with the component's type library.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Kept out of type library export, so this handler type is not exposed to COM clients; it
    /// takes no arguments, like OnActivate on the sink.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// ElapsedTime is a single-precision float, the same type as the sink's OnElapsedTime
    /// parameter, so handler and sink signatures line up.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    /// <summary>
    /// Two 16-bit values, one for the current file and one for the whole archive, in the same order
    /// as the sink's OnProgress.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnCabXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    /// <summary>
    /// These repeat the four signatures above as separate types, so each sink's events get their
    /// own delegate types.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    [ComVisible(false)]
    public delegate void IUnGZipXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    /// <summary>
    /// A pure dispinterface: the component calls these through IDispatch by DispId, not by vtable
    /// slot, so the identifiers, not the declaration order, must match the component.
    /// </summary>
    [ComImport, Guid("3391610B-D90C-49D7-AD2C-2DDFF1F993A9"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IUnCabXEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc9)]
        void OnActivate();
        /// <summary>
        /// Extract is passed by reference in both directions, so the handler can write a value back
        /// that the component reads after the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcc)]
        void OnBegin([MarshalAs(UnmanagedType.BStr), In] string FileName, [In] int Count, [In, Out] ref bool Extract);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xca)]
        void OnDeactivate();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcd)]
        void OnEnd([MarshalAs(UnmanagedType.BStr), In] string FileName, [In] bool CRC_PASS);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xce)]
        void OnError([MarshalAs(UnmanagedType.BStr), In] string FileName, [MarshalAs(UnmanagedType.BStr), In] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr), In] string VolumeID, [In] int ECode);
        /// <summary>
        /// 211 is 0xd3 and 210 below is 0xd2, so these decimal identifiers do not collide with the
        /// hex ones from 0xc9 to 0xd1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(211)]
        void OnExcludeFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// NewFileName and OverwriteMode are both in/out, so a handler can supply a different
        /// target name and choose an overwrite mode before the component continues.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcf)]
        void OnFileExists([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In, Out] ref ztvOverwriteMode OverwriteMode);
        /// <summary>
        /// VolumeName is in/out, so a handler can substitute another volume name; fExists reports
        /// on the name passed in, and Cancel is written back to the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd0)]
        void OnNextVolume([MarshalAs(UnmanagedType.BStr), In, Out] ref string VolumeName, [In] int VolumeID, [In] bool fExists, [In, Out] ref bool Cancel);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd1)]
        void OnElapsedTime([In] float ElapsedTime);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcb)]
        void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(210)]
        void OnRenameFile([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
    }

    [ComImport, Guid("EAFF9393-87B6-414C-8696-BCB3502B8FBD"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IUnGZipX
    {
        /// <summary>
        /// No InterfaceType attribute, so ComImport treats this as dual; the member order from
        /// AboutBox down fixes the vtable slots, and inserting or reordering members shifts every
        /// later slot.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        [DispId(0xdd), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        [DispId(0x11a), MethodImpl(MethodImplOptions.InternalCall)]
        int Count();
        [DispId(0x11f), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExtractToString();
        [DispId(0x110), MethodImpl(MethodImplOptions.InternalCall)]
        void ExtractToPointer([MarshalAs(UnmanagedType.BStr), In] string FName, [In] int Ptr);
        /// <summary>
        /// UnmanagedType.Struct on an object return marshals a VARIANT, so the managed type of the
        /// result depends on what the component stores in it.
        /// </summary>
        [DispId(0x120), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ExtractToMem();
        [DispId(0xd4), MethodImpl(MethodImplOptions.InternalCall)]
        int Extract();
        [DispId(0xe1), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11d)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
    }

    /// <summary>
    /// Same shape as IUnCabXEvents, but the identifiers map to different events: 0xcd is
    /// OnChangeArchive here but OnEnd there, and 0xce is OnEnd here but OnError there, so the two
    /// sinks cannot be matched by identifier alone.
    /// </summary>
    [ComImport, Guid("5BDA015B-DD0E-4EF7-846C-A71F255B0827"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IUnGZipXEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xc9)]
        void OnActivate();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcc)]
        void OnBegin([MarshalAs(UnmanagedType.BStr), In] string FileName, [In] int Count, [In, Out] ref bool Extract);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcd)]
        void OnChangeArchive([MarshalAs(UnmanagedType.BStr), In] string ArchiveName, [In] int ArcType);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xca)]
        void OnDeactivate();
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xce)]
        void OnEnd([MarshalAs(UnmanagedType.BStr), In] string FileName, [In] bool CRC_PASS);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcf)]
        void OnError([MarshalAs(UnmanagedType.BStr), In] string FileName, [MarshalAs(UnmanagedType.BStr), In] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr), In] string VolumeID, [In] int ECode);
        /// <summary>
        /// 212 is 0xd4; together with 211 and 210 below, these decimal identifiers fill the slots
        /// just after 0xd1.
        /// </summary>
        [DispId(212), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void OnExcludeFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd0)]
        void OnFileExists([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In, Out] ref ztvOverwriteMode OverwriteMode);
        /// <summary>
        /// doUnTar is in/out, so the handler's answer is written back to the component after the
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xd1)]
        void OnNestedTarFile([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Out] ref bool doUnTar);
        /// <summary>
        /// 211 is OnRenameFile here but OnExcludeFile on the CAB sink, another place where equal
        /// identifiers mean different events.
        /// </summary>
        [DispId(211), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void OnRenameFile([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
        [DispId(210), MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        void OnElapsedTime([In] float ElapsedTime);
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig), DispId(0xcb)]
        void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
    }

    [ComImport, Guid("A4225E60-4B32-4E1F-9262-B2CA19AB407E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IUnJarX
    {
        /// <summary>
        /// Same members as IUnGZipX with different dispatch identifiers, for example Count at 0x119
        /// here and 0x11a there, so late-bound callers must use this interface's values.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        [DispId(0xdb), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x119)]
        int Count();
        [DispId(0x11e), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExtractToString();
        [DispId(0x10f), MethodImpl(MethodImplOptions.InternalCall)]
        void ExtractToPointer([MarshalAs(UnmanagedType.BStr), In] string FName, [In] int Ptr);
        /// <summary>
        /// Like IUnGZipX.ExtractToMem, the result comes back as a VARIANT that the marshaler
        /// converts to object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ExtractToMem();
        [DispId(0xd4), MethodImpl(MethodImplOptions.InternalCall)]
        int Extract();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xdf)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(0x11c), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
    }
}
