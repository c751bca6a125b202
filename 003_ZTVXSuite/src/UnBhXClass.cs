/*
 * Wraps a licensed ActiveX control for managed callers. Creating an instance creates the COM
 * object named by the Guid, and each extern method is dispatched to it by id, while events come
 * through the declared source interface.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[Guid("FAB976CB-8F85-455B-802D-32024E2DC045")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(ZTVXSuite.IUnBhXEvents))]
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public partial class UnBhXClass : IUnBhX, UnBhX, IUnBhXEvents_Event
	{
		/// <summary>
		/// Dispatch ids must match this control's type library rather than those of the other
		/// wrappers, which use different values.
		/// </summary>
		[DispId(211)]
		public virtual extern int Extract();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(219)]
		public virtual extern string ArcTypeName();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(223)]
		public virtual extern string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		[DispId(-552)]
		public virtual extern void AboutBox();
		[DispId(281)]
		public virtual extern int Count();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(284)]
		public virtual extern string GetZtvStr([In] int Code);
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(286)]
		public virtual extern string ExtractToString();
		/// <summary>
		/// UnmanagedType.Struct carries the result as a VARIANT, which the caller receives as a
		/// boxed object.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(287)]
		public virtual extern object ExtractToMem();
		[DispId(271)]
		public virtual extern void ExtractToPointer([In, MarshalAs(UnmanagedType.BStr)] string FName, [In] int Ptr);
	}
}
