/*
 * Declares the managed COM interop views of three extraction components so .NET code can call them
 * and receive their callbacks. Each component has a dual interface, callable through the vtable or
 * by DispId through IDispatch. IUnAceX and IUnArcX also have an IDispatch-only event interface
 * that the component calls back through, plus managed delegate types for some of those events.
 * AboutBox, Count, GetZtvStr and the ExtractTo methods share DispIds across all three interfaces,
 * while Extract, ArcTypeName and GetFileType use different ones per component. No state is held
 * here; all behavior lives in the COM objects these declarations describe.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Drawing.Design;
using System.ComponentModel.Design;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ZTVXSuite
{
	[ComImport]
	[Guid ("966CDE4C-0E50-4C19-A1D4-3259B8AAE03A")]
	[TypeLibType (TypeLibTypeFlags.FDual|TypeLibTypeFlags.FDispatchable)]
	public partial interface IUnAceX
	{
		/// <summary>
		/// A ComImport interface without an InterfaceType attribute is treated as dual, so
		/// early-bound calls use vtable slots in declaration order. Members must stay in the type
		/// library's order and keep these DispIds for late-bound calls.
		/// </summary>
		[DispId (211)]
		int Extract ();
		[DispId (219)]
		string ArcTypeName ();
		[DispId (223)]
		string GetFileType ([MarshalAs (UnmanagedType.BStr), In] string FileName);
		/// <summary>
		/// -552 is the standard OLE DispId for AboutBox, and it is the same in all three
		/// interfaces.
		/// </summary>
		[DispId (-552)]
		void AboutBox ();
		[DispId (281)]
		int Count ();
		[DispId (284)]
		string GetZtvStr ([In] int Code);
		[DispId (286)]
		string ExtractToString ();
		[DispId (287)]
		Object ExtractToMem ();
		/// <summary>
		/// FName is marshaled as a BSTR, and Ptr travels as a 32-bit int, so the address it carries
		/// has to fit in 32 bits.
		/// </summary>
		[DispId (271)]
		void ExtractToPointer ([MarshalAs (UnmanagedType.BStr), In] string FName, [In] int Ptr);
	}
	/// <summary>
	/// The component calls this event interface through IDispatch::Invoke, so methods are matched
	/// by DispId rather than by member order, and each DispId must equal the one the component
	/// fires. PreserveSig keeps every signature as written instead of the HRESULT-returning form.
	/// </summary>
	[ComImport]
	[TypeLibType (TypeLibTypeFlags.FDispatchable)]
	[InterfaceType (ComInterfaceType.InterfaceIsIDispatch)]
	[Guid ("8D3538E1-39F9-471F-BA53-89683D19BDBD")]
	public interface IUnAceXEvents
	{
		[DispId (201)]
		[PreserveSig]
		void OnActivate ();
		[DispId (202)]
		[PreserveSig]
		void OnDeactivate ();
		[DispId (203)]
		[PreserveSig]
		void OnProgress ([In] short ProgressByFile, [In] short ProgressByArchive);
		[DispId (204)]
		[PreserveSig]
		void OnGetPassword ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In][Out][MarshalAs (UnmanagedType.BStr)] ref string Password, [In][Out] ref bool TryAgain);
		[DispId (205)]
		[PreserveSig]
		void OnBegin ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In] int Count, [In][Out] ref bool Extract);
		[DispId (206)]
		[PreserveSig]
		void OnEnd ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In] bool CRC_PASS);
		[DispId (207)]
		[PreserveSig]
		void OnError ([MarshalAs (UnmanagedType.BStr), In] string FileName, [MarshalAs (UnmanagedType.BStr), In] string ExtendedMsg, [MarshalAs (UnmanagedType.BStr), In] string VolumeID, [In] int ECode);
		[DispId (208)]
		[PreserveSig]
		void OnFileExists ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In][Out][MarshalAs (UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In][Out] ref ztvOverwriteMode OverwriteMode);
		[DispId (209)]
		[PreserveSig]
		void OnNextVolume ([In][Out][MarshalAs (UnmanagedType.BStr)] ref string VolumeName, [In] int VolumeID, [In] bool fExists, [In][Out] ref bool Cancel);
		[DispId (211)]
		[PreserveSig]
		void OnRenameFile ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In][Out][MarshalAs (UnmanagedType.BStr)] ref string NewFileName);
		[DispId (210)]
		[PreserveSig]
		void OnElapsedTime ([In] float ElapsedTime);
		[DispId (212)]
		[PreserveSig]
		void OnExcludeFile ([MarshalAs (UnmanagedType.BStr), In] string FileName);
	}
	/// <summary>
	/// These managed delegate types cover four of the events. ComVisible(false) keeps them from
	/// being exported to COM, and their parameters mirror the matching event methods.
	/// </summary>
	[ComVisible (false)]
	public delegate void IUnAceXEvents_OnActivateEventHandler ();

	[ComVisible (false)]
	public delegate void IUnAceXEvents_OnDeactivateEventHandler ();

	[ComVisible (false)]
	public delegate void IUnAceXEvents_OnElapsedTimeEventHandler ([In] float ElapsedTime);

	[ComVisible (false)]
	public delegate void IUnAceXEvents_OnProgressEventHandler (short ProgressByFile, short ProgressByArchive);

	[ComImport]
	[TypeLibType (TypeLibTypeFlags.FDual|TypeLibTypeFlags.FDispatchable)]
	[Guid ("6F9CCBD6-1DC4-494D-A64A-266E950A76A5")]
	public partial interface IUnArcX
	{
		/// <summary>
		/// This has the same members in the same order as IUnAceX. Extract, ArcTypeName and
		/// GetFileType use DispIds one lower (210, 218, 222), and the others match.
		/// </summary>
		[DispId (210)]
		int Extract ();
		[DispId (218)]
		string ArcTypeName ();
		[DispId (222)]
		string GetFileType ([MarshalAs (UnmanagedType.BStr), In] string FileName);
		[DispId (-552)]
		void AboutBox ();
		[DispId (281)]
		int Count ();
		[DispId (284)]
		string GetZtvStr ([In] int Code);
		[DispId (286)]
		string ExtractToString ();
		[DispId (287)]
		Object ExtractToMem ();
		[DispId (271)]
		void ExtractToPointer ([MarshalAs (UnmanagedType.BStr), In] string FName, [In] int Ptr);
	}
	/// <summary>
	/// This has the events of IUnAceXEvents without OnGetPassword and OnNextVolume, with renumbered
	/// DispIds. For example, OnProgress is 207 here but 203 there, so a sink for this interface
	/// must follow this numbering.
	/// </summary>
	[ComImport]
	[Guid ("B1652E68-1401-4CFA-B3BD-CAED3F68EAC0")]
	[TypeLibType (TypeLibTypeFlags.FDispatchable)]
	[InterfaceType (ComInterfaceType.InterfaceIsIDispatch)]
	public interface IUnArcXEvents
	{
		[DispId (201)]
		[PreserveSig]
		void OnActivate ();
		[DispId (202)]
		[PreserveSig]
		void OnDeactivate ();
		[DispId (208)]
		[PreserveSig]
		void OnElapsedTime ([In] float ElapsedTime);
		[DispId (203)]
		[PreserveSig]
		void OnBegin ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In] int Count, [In][Out] ref bool Extract);
		[DispId (204)]
		[PreserveSig]
		void OnEnd ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In] bool CRC_PASS);
		[DispId (205)]
		[PreserveSig]
		void OnError ([MarshalAs (UnmanagedType.BStr), In] string FileName, [MarshalAs (UnmanagedType.BStr), In] string ExtendedMsg, [MarshalAs (UnmanagedType.BStr), In] string VolumeID, [In] int ECode);
		[DispId (206)]
		[PreserveSig]
		void OnFileExists ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In][Out][MarshalAs (UnmanagedType.BStr)] ref string NewFileName, [In] int FSize, [In] DateTime FDate, [In][Out] ref ztvOverwriteMode OverwriteMode);
		[DispId (207)]
		[PreserveSig]
		void OnProgress ([In] short ProgressByFile, [In] short ProgressByArchive);
		[DispId (209)]
		[PreserveSig]
		void OnRenameFile ([MarshalAs (UnmanagedType.BStr), In] string FileName, [In][Out][MarshalAs (UnmanagedType.BStr)] ref string NewFileName);
		[DispId (210)]
		[PreserveSig]
		void OnExcludeFile ([MarshalAs (UnmanagedType.BStr), In] string FileName);
	}
	/// <summary>
	/// These delegates match the IUnArcXEvents events of the same names and have the same shape as
	/// the IUnAceXEvents delegates.
	/// </summary>
	[ComVisible (false)]
	public delegate void IUnArcXEvents_OnActivateEventHandler ();

	[ComVisible (false)]
	public delegate void IUnArcXEvents_OnDeactivateEventHandler ();

	[ComVisible (false)]
	public delegate void IUnArcXEvents_OnElapsedTimeEventHandler ([In] float ElapsedTime);

	[ComVisible (false)]
	public delegate void IUnArcXEvents_OnProgressEventHandler (short ProgressByFile, short ProgressByArchive);

	[ComImport]
	[TypeLibType (TypeLibTypeFlags.FDual|TypeLibTypeFlags.FDispatchable)]
	[Guid ("64B836C6-2E4B-4A62-8B14-4CDE6616C30B")]
	public partial interface IUnArjX
	{
		/// <summary>
		/// Extract, ArcTypeName and GetFileType take DispIds 212, 220 and 224 here, one above
		/// IUnAceX. The remaining DispIds are shared with the other two interfaces.
		/// </summary>
		[DispId (212)]
		int Extract ();
		[DispId (220)]
		string ArcTypeName ();
		[DispId (224)]
		string GetFileType ([MarshalAs (UnmanagedType.BStr), In] string FileName);
		[DispId (-552)]
		void AboutBox ();
		[DispId (281)]
		int Count ();
		[DispId (284)]
		string GetZtvStr ([In] int Code);
		[DispId (286)]
		string ExtractToString ();
		[DispId (287)]
		Object ExtractToMem ();
		[DispId (271)]
		void ExtractToPointer ([MarshalAs (UnmanagedType.BStr), In] string FName, [In] int Ptr);
	}
}
