/*
 * Declares the managed COM view of an archive extraction component. IUnZipX is a dual interface,
 * so calls go either through the vtable in declared order or through IDispatch by the listed
 * DispIds. IUnZipXEvents is the dispatch-only interface the component calls back into while it
 * works. The ComVisible(false) delegates give .NET handler shapes for several of those callbacks.
 * Each Guid must match what the component registers, or the cast to the interface fails with an
 * InvalidCastException.
 */
namespace ZTVXSuite
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	
	[ComImport]
	[Guid("1B09406c-31d2-4477-af7f-7c2771a66b80")]
	[InterfaceType(ComInterfaceType.InterfaceIsDual)]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public partial interface IUnZipX
	{
	[DispId(0xd4)]
	int Extract();
	/// <summary>
	/// A BStr return means the native side allocates a BSTR, which the marshaller turns into a
	/// managed string and releases.
	/// </summary>
	[DispId(0xdb)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string ArcTypeName();
	[DispId(0xdf)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string GetFileType([MarshalAs(UnmanagedType.BStr), In] string FileName);
	/// <summary>
	/// -552 is the standard OLE dispatch id for an about box, so containers that look this method
	/// up by id find it.
	/// </summary>
	[DispId(-552)]
	void AboutBox();
	[DispId(0x119)]
	int Count();
	[return: MarshalAs(UnmanagedType.BStr)]
	[DispId(0x11c)]
			string GetZtvStr([In] int Code);
	[DispId(0x11e)]
	[return: MarshalAs(UnmanagedType.BStr)]
			string ExtractToString();
	/// <summary>
	/// UnmanagedType.Struct on an object return marshals a VARIANT, so the managed result is
	/// whatever type that VARIANT held.
	/// </summary>
	[return: MarshalAs(UnmanagedType.Struct)]
	[DispId(0x11f)]
			object ExtractToMem();
	/// <summary>
	/// Ptr crosses as a plain int rather than an IntPtr, so the marshaller passes the number
	/// through as given.
	/// </summary>
	[DispId(0x10f)]
	void ExtractToPointer([MarshalAs(UnmanagedType.BStr), In] string FName, [In] int Ptr);
	/// <summary>
	/// Three out ints carry an address, a length and a CRC back to the caller. The bool result
	/// marshals as VARIANT_BOOL under COM defaults.
	/// </summary>
	[DispId(0xd6)]
	bool DecompressClipboardToBuf(out int PtrBuf, out int BufLen, out int CRC);
	[DispId(0xd7)]
	bool DecompressClipboardToFile([MarshalAs(UnmanagedType.BStr), In] string OutFile, out int CRC);
	/// <summary>
	/// PtrBuf and BufLen are both read and written back, so after the call the caller's variables
	/// may hold a different address and length.
	/// </summary>
	[DispId(220)]
	void DecompressBufToBuf([In, Out] ref int PtrBuf, [In, Out] ref int BufLen, out int CRC);
	/// <summary>
	/// Takes an address and length of the same int shape that DecompressClipboardToBuf and
	/// DecompressBufToBuf return.
	/// </summary>
	[DispId(0xde)]
	void FreeBuf([In] int PtrBuf, [In] int BufLen);
	}

	/// <summary>
	/// Because the interface is IDispatch-only, the component raises these callbacks through Invoke
	/// by DispId. Each DispId must therefore match the component's own, while declaration order
	/// does not matter, which is why OnRenameFile (0xd7) sits between 0xd4 and 0xd5.
	/// </summary>
	[ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("eb40c50e-47e5-4509-bbb6-4fb5dcbfec4b"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
	public interface IUnZipXEvents
	{
	/// <summary>
	/// PreserveSig keeps each signature as declared instead of adding an HRESULT return.
	/// </summary>
	[DispId(0xc9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnActivate();
	/// <summary>
	/// Extract is in/out, so a handler can change the flag and the component reads the new value
	/// after the call.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xca)]
	void OnBegin([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In, Out] ref bool Extract);
	[DispId(0xcb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnDeactivate();
	[DispId(0xcc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnEnd([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);
	[DispId(0xcd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnError([In, MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr), In] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr), In] string VolumeID, [In] int ECode);
	/// <summary>
	/// Password and TryAgain both flow back to the caller, so a handler answers by assigning them
	/// in place.
	/// </summary>
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xce)]
	void OnGetPassword([MarshalAs(UnmanagedType.BStr), In] string FileName, [In, MarshalAs(UnmanagedType.BStr), Out] ref string Password, [In, Out] ref bool TryAgain);
	[DispId(0xcf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnNextVolume([MarshalAs(UnmanagedType.BStr), Out, In] ref string VolumeName, [In] int VolumeID, [In] bool fExists, [In, Out] ref bool Cancel);
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd0)]
	void OnGetZipFirstDisk([In, Out] ref bool Cancel);
	[DispId(0xd1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnGetZipNextDisk([MarshalAs(UnmanagedType.BStr), In] string VolumeName, [In, Out] ref bool Cancel);
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(210)]
	void OnGetZipLastDisk([In, Out] ref bool Cancel);
	/// <summary>
	/// FDate is input only and crosses as an OLE DATE. NewFileName and OverwriteMode are written
	/// back if the handler changes them.
	/// </summary>
	[DispId(0xd3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnFileExists([MarshalAs(UnmanagedType.BStr), In] string FileName, [Out, MarshalAs(UnmanagedType.BStr), In] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In, Out] ref ztvOverwriteMode OverwriteMode);
	[DispId(0xd4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
	[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd7)]
	void OnRenameFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr), In, Out] ref string NewFileName);
	[DispId(0xd5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnElapsedTime([In] float ElapsedTime);
	[DispId(0xd6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnCorruptZipHeader([In] short HeadFlags, [In, Out] ref bool Cancel);
	[DispId(0xd8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
	void OnExcludeFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
	}

	/// <summary>
	/// These delegates are kept out of COM type export and each mirrors the parameters of the event
	/// method with the same suffix.
	/// </summary>
	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnActivateEventHandler();

	/// <summary>
	/// A handler of this type that sets Cancel writes through the ref, just as the interface method
	/// does.
	/// </summary>
	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnCorruptZipHeaderEventHandler([In] short HeadFlags, [In, Out] ref bool Cancel);

	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnDeactivateEventHandler();

	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnGetZipFirstDiskEventHandler([In, Out] ref bool Cancel);

	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnGetZipLastDiskEventHandler([In, Out] ref bool Cancel);

	/// <summary>
	/// Progress values arrive as shorts, matching OnProgress on the event interface.
	/// </summary>
	[ComVisible(false)]
	public delegate void IUnZipXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);
}
