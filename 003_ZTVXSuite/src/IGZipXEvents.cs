/*
 * Declares the COM dispatch event interface that the archive component calls back on, to report
 * progress, per-file begin and end, errors, existing files, directory recursion and scan status.
 * It is a pure IDispatch interface, so each call is routed by its DispId. The ids must match the
 * component's type library, but declaration order does not matter. Several callbacks pass a ref
 * argument, and the value the handler leaves in it is returned to the component.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("183F4C32-E5A3-45CF-9F8B-8C6D666617AF")]
	[ComImport]
	public interface IGZipXEvents
	{
		/// <summary>
		/// WriteToFile is in/out, so it is marshaled back to the caller after the handler returns;
		/// changing it in the handler is how the handler answers.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(201)]
		void OnNonWriteableArchive([In][MarshalAs(UnmanagedType.BStr)] string ArchiveFile, [In][Out] ref bool WriteToFile);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(202)]
		void OnProgress([In] short ProgressByFile, [In] short ProgressByArchive);

		/// <summary>
		/// Extract is also in/out, so whatever value the handler leaves in it reaches the
		/// component.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(203)]
		void OnBegin([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In][Out] ref bool Extract);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(204)]
		void OnEnd([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool CRC_PASS);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(205)]
		void OnError([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In][MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In][MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(206)]
		void OnRead([In] int Offset, [In] int Filenum);

		/// <summary>
		/// FileDate travels as an OLE date in the dispatch call. OverwriteMode is passed by
		/// reference, so the ztvOverwriteMode value the handler picks is sent back to the
		/// component.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(207)]
		void OnFileExists([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] DateTime FileDate, [In][Out] ref ztvOverwriteMode OverwriteMode);

		/// <summary>
		/// DispId 212 sits out of numeric order, which is harmless because IDispatch looks members
		/// up by id, not by position.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(212)]
		void OnRecurseDir([In][MarshalAs(UnmanagedType.BStr)] string Directory);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(208)]
		void OnActivate();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(209)]
		void OnDeactivate();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(213)]
		void OnElapsedTime([In] float ElapsedTime);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(210)]
		void OnDeleteFile([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Count, [In] int MaxCount);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(211)]
		void OnFileScanStatus([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] int FilesCount, [In][MarshalAs(UnmanagedType.BStr)] string FilesSize);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(214)]
		void OnExcludeFile([In][MarshalAs(UnmanagedType.BStr)] string FileName);
	}
}
