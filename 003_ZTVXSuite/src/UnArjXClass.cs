/*
 * Declares the COM import wrapper for a licensed ActiveX control. Extern members here have no
 * managed body, and each call goes to the control through the dispatch id on its attribute.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[Guid("9BAE6E90-8D61-4C1F-85CA-EAFCE0131E31")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(ZTVXSuite.IUnArjXEvents))]
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public partial class UnArjXClass : IUnArjX, UnArjX, IUnArjXEvents_Event
	{
		/// <summary>
		/// Changing this dispatch id would bind the call to a different member of the control, or
		/// to none at all.
		/// </summary>
		[DispId(212)]
		public virtual extern int Extract();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(220)]
		public virtual extern string ArcTypeName();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(224)]
		public virtual extern string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		/// <summary>
		/// -552 is the standard ActiveX dispatch id for the About box.
		/// </summary>
		[DispId(-552)]
		public virtual extern void AboutBox();
		[DispId(281)]
		public virtual extern int Count();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(284)]
		public virtual extern string GetZtvStr([In] int Code);
		/// <summary>
		/// The BStr return attribute converts the control's BSTR result into a managed string.
		/// </summary>
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(286)]
		public virtual extern string ExtractToString();
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(287)]
		public virtual extern object ExtractToMem();
		[DispId(271)]
		public virtual extern void ExtractToPointer([In, MarshalAs(UnmanagedType.BStr)] string FName, [In] int Ptr);
	}
}
