/*
 * Declares the managed COM view of a second extraction component with the same shape as IUnZipX,
 * minus the clipboard and buffer calls. It holds a dual IUnZooX interface, a dispatch-only
 * IUnZooXEvents callback interface, and ComVisible(false) delegates for four of its events. Shared
 * methods sometimes use different DispIds: Extract is 210 here but 0xd4 on IUnZipX. The two
 * interfaces therefore cannot stand in for each other by dispatch id.
 */
namespace ZTVXSuite
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("7181ac97-2fbe-47ab-a3be-c823653099b8")]
	public partial interface IUnZooX
	{
	/// <summary>
	/// 210 is also OnExcludeFile's DispId on IUnZooXEvents. That is allowed because each interface
	/// resolves its DispIds separately.
	/// </summary>
	[DispId(210)]
	int Extract();
	[DispId(0xda)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string ArcTypeName();
	[DispId(0xde)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string GetFileType([MarshalAs(UnmanagedType.BStr), In] string FileName);
	[DispId(-552)]
	void AboutBox();
	[DispId(0x119)]
	int Count();
	[DispId(0x11c)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string GetZtvStr([In] int Code);
	[DispId(0x11e)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string ExtractToString();
	/// <summary>
	/// The VARIANT returned here is unwrapped into whatever managed type it holds.
	/// </summary>
	[return: MarshalAs(UnmanagedType.Struct)]
	[DispId(0x11f)]
			object ExtractToMem();
	/// <summary>
	/// Ptr crosses as a plain int, passed through as given.
	/// </summary>
	[DispId(0x10f)]
	void ExtractToPointer([MarshalAs(UnmanagedType.BStr), In] string FName, [In] int Ptr);
	}

	/// <summary>
	/// Event DispIds differ from IUnZipXEvents: OnBegin is 0xcc here against 0xca there, and
	/// OnProgress is 0xcb against 0xd4. A sink must therefore implement this interface
	/// specifically.
	/// </summary>
	[ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("81f3d204-41dd-4b61-a048-a8e6f0104e50")]
	public interface IUnZooXEvents
	{
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc9)]
	void OnActivate();
	[DispId(0xca), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnDeactivate();
	[DispId(0xcb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
	/// <summary>
	/// Extract is passed by reference in both directions, so the handler's choice returns to the
	/// component.
	/// </summary>
	[DispId(0xcc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnBegin([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In, Out] ref bool Extract);
	[DispId(0xcd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnEnd([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);
	[DispId(0xce), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnError([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr), In] string VolumeID, [In] int ECode);
	/// <summary>
	/// FDate crosses as an OLE DATE, and OverwriteMode is returned as the enum's underlying
	/// integer.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xcf)]
	void OnFileExists([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In, Out] ref ztvOverwriteMode OverwriteMode);
	/// <summary>
	/// NewFileName is in/out, so a handler renames by assigning it.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd1)]
	void OnRenameFile([MarshalAs(UnmanagedType.BStr), In] string FileName, [MarshalAs(UnmanagedType.BStr), In, Out] ref string NewFileName);
	[DispId(0xd0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnElapsedTime([In] float ElapsedTime);
	[DispId(210), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnExcludeFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
	}

	/// <summary>
	/// These delegates are hidden from COM export and take the same parameters as the matching
	/// IUnZooXEvents methods.
	/// </summary>
	[ComVisible(false)]
	public delegate void IUnZooXEvents_OnActivateEventHandler();

	[ComVisible(false)]
	public delegate void IUnZooXEvents_OnDeactivateEventHandler();

	[ComVisible(false)]
	public delegate void IUnZooXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

	[ComVisible(false)]
	public delegate void IUnZooXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);
}
