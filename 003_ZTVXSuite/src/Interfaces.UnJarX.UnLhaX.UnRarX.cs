/*
 * Declares the managed side of COM automation contracts for three components, UnJarX, UnLhaX and
 * UnRarX, so .NET code can call them and receive their callbacks. Two dispinterfaces describe the
 * callbacks the components raise, matched purely by DispId. Two dual interfaces expose the
 * callable methods. Non-COM-visible delegates copy the parameter lists of some callbacks so
 * handlers can be typed per event. Nothing here holds state or code; the runtime builds every call
 * from these attributes, so editing a DispId, a MarshalAs or a parameter's direction changes what
 * goes across the COM boundary.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	/// <summary>
	/// Callback interface for UnJarX, reached only through IDispatch::Invoke, so each method is
	/// found by its DispId, not by name or declaration order. A sink must keep these exact ids and
	/// parameter types or the call will miss or fail to marshal.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[Guid("F2CC06A0-27C0-42CB-B34C-EA1A69D231F5")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface IUnJarXEvents
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(201)]
		[PreserveSig]
		void OnActivate();
		/// <summary>
		/// Count and FileName arrive as inputs; Extract is in/out, so whatever the handler stores
		/// is marshalled back to the component when the call returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(202)]
		void OnBegin([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In][Out] ref bool Extract);
		[DispId(203)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OnDeactivate();
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(204)]
		void OnEnd([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);
		/// <summary>
		/// All three text arguments are BSTRs copied into managed strings; ECode is a plain 32-bit
		/// integer whose meanings are not defined here.
		/// </summary>
		[DispId(205)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OnError([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In][MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);
		/// <summary>
		/// Both Password and TryAgain are by-reference, so the handler answers through them rather
		/// than through a return value; a password written here goes back as a new BSTR.
		/// </summary>
		[PreserveSig]
		[DispId(206)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnGetPassword([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string Password, [In][Out] ref bool TryAgain);
		/// <summary>
		/// VolumeName can be replaced by the handler before the component reads it back, while
		/// fExists is input only; Cancel is returned by reference like the other by-ref flags.
		/// </summary>
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(207)]
		void OnNextVolume([In][Out][MarshalAs(UnmanagedType.BStr)] ref string VolumeName, [In] int VolumeID, [In] bool fExists, [In][Out] ref bool Cancel);
		/// <summary>
		/// These three disk callbacks share the in/out Cancel flag as their only means of reply.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(208)]
		[PreserveSig]
		void OnGetZipFirstDisk([In][Out] ref bool Cancel);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(209)]
		void OnGetZipNextDisk([In][MarshalAs(UnmanagedType.BStr)] string VolumeName, [In][Out] ref bool Cancel);
		[DispId(210)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnGetZipLastDisk([In][Out] ref bool Cancel);
		/// <summary>
		/// FDate crosses as an OLE Automation DATE and becomes a DateTime; OverwriteMode is a
		/// by-ref ztvOverwriteMode, so the handler both reads the current mode and chooses the one
		/// the component gets back.
		/// </summary>
		[PreserveSig]
		[DispId(211)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnFileExists([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In][Out] ref ztvOverwriteMode OverwriteMode);
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(212)]
		void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
		/// <summary>
		/// DispId 215 sits between 212 and 213 in declaration order; under IDispatch that order is
		/// irrelevant, so only the numbers must match the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(215)]
		[PreserveSig]
		void OnRenameFile([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(213)]
		void OnElapsedTime([In] float ElapsedTime);
		[DispId(214)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnCorruptZipHeader([In] short HeadFlags, [In][Out] ref bool Cancel);
		[DispId(216)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnExcludeFile([In][MarshalAs(UnmanagedType.BStr)] string FileName);
	}
	/// <summary>
	/// Each delegate copies the parameter list of the like-named IUnJarXEvents method, including
	/// ref flags, so a handler typed with it can be invoked with the same arguments the sink
	/// receives.
	/// </summary>
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnActivateEventHandler();
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnCorruptZipHeaderEventHandler([In] short HeadFlags, [Out][In] ref bool Cancel);
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnDeactivateEventHandler();
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnGetZipFirstDiskEventHandler([In][Out] ref bool Cancel);
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnGetZipLastDiskEventHandler([In][Out] ref bool Cancel);
	[ComVisible(false)]
	public delegate void IUnJarXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);
	[ComImport]
	[Guid("B18C7542-8CA3-4BD4-B0F4-49B5DED979B1")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public partial interface IUnLhaX
	{
		/// <summary>
		/// With no InterfaceType attribute this interface takes the runtime default, dual, so
		/// early-bound calls use vtable slots in declaration order. Moving a member shifts every
		/// later slot and makes calls land on a different native method, even when the DispIds stay
		/// correct.
		/// </summary>
		[DispId(210)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int Extract();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(218)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ArcTypeName();
		[DispId(222)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		string GetFileType([In][MarshalAs(UnmanagedType.BStr)] string FileName);
		/// <summary>
		/// DispId -552 is the standard OLE automation id for an AboutBox method.
		/// </summary>
		[DispId(-552)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void AboutBox();
		[DispId(281)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int Count();
		/// <summary>
		/// Code goes in as a 32-bit integer and the result comes back as a BSTR.
		/// </summary>
		[DispId(284)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetZtvStr([In] int Code);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(286)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ExtractToString();
		/// <summary>
		/// MarshalAs Struct returns a VARIANT, so the caller receives whatever automation type the
		/// component placed in it and must inspect the object before use.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(287)]
		object ExtractToMem();
		/// <summary>
		/// Ptr is passed as a 32-bit int, not an IntPtr, so the address the caller supplies must
		/// fit that width.
		/// </summary>
		[DispId(271)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void ExtractToPointer([In][MarshalAs(UnmanagedType.BStr)] string FName, [In] int Ptr);
	}
	/// <summary>
	/// Callback interface for UnLhaX; although the method names repeat those in IUnJarXEvents, most
	/// DispIds differ (OnDeactivate is 202 here, 203 there), so one sink class cannot serve both
	/// interfaces by simply reusing method numbering.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("98CEC5F0-D075-4209-A364-CA9DFA6570A1")]
	public interface IUnLhaXEvents
	{
		[PreserveSig]
		[DispId(201)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnActivate();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(202)]
		void OnDeactivate();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(203)]
		void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		[DispId(204)]
		void OnBegin([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In][Out] ref bool Extract);
		[DispId(205)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnEnd([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);
		[DispId(206)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnError([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In][MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);
		/// <summary>
		/// Same marshalling as the UnJarX version, but under DispId 207, which here sits below
		/// OnRenameFile's 209.
		/// </summary>
		[DispId(207)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OnFileExists([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In][Out] ref ztvOverwriteMode OverwriteMode);
		[DispId(209)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OnRenameFile([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string NewFileName);
		[DispId(208)]
		[PreserveSig]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void OnElapsedTime([In] float ElapsedTime);
		[DispId(210)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OnExcludeFile([In][MarshalAs(UnmanagedType.BStr)] string FileName);
	}
	/// <summary>
	/// These delegates mirror IUnLhaXEvents methods; their signatures match the UnJarX ones with
	/// the same names, but each stays tied to its own interface.
	/// </summary>
	[ComVisible(false)]
	public delegate void IUnLhaXEvents_OnActivateEventHandler();
	[ComVisible(false)]
	public delegate void IUnLhaXEvents_OnDeactivateEventHandler();
	[ComVisible(false)]
	public delegate void IUnLhaXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);
	[ComVisible(false)]
	public delegate void IUnLhaXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);
	[ComImport]
	[Guid("B995B129-06D8-4F2C-85F9-9DB4B59C710E")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	public partial interface IUnRarX
	{
		/// <summary>
		/// Same member shape and order as IUnLhaX, but most DispIds are shifted by one (Extract 211
		/// against 210), so late-bound calls must use this interface's numbers; the vtable order
		/// still has to match the component.
		/// </summary>
		[DispId(211)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int Extract();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(219)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ArcTypeName();
		[DispId(223)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		string GetFileType([In][MarshalAs(UnmanagedType.BStr)] string FileName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(-552)]
		void AboutBox();
		[DispId(282)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int Count();
		[DispId(285)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetZtvStr([In] int Code);
		/// <summary>
		/// ExtractToString here shares DispId 287 with IUnLhaX.ExtractToMem; ids only need to be
		/// unique within one interface.
		/// </summary>
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(287)]
		string ExtractToString();
		[DispId(288)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ExtractToMem();
		/// <summary>
		/// As in IUnLhaX, the pointer crosses as a 32-bit int.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(272)]
		void ExtractToPointer([In][MarshalAs(UnmanagedType.BStr)] string FName, [In] int Ptr);
	}
}
