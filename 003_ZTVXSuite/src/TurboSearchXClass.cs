/*
 * Declares a managed wrapper for a licensed ActiveX control whose COM class id is the Guid below.
 * Creating an instance makes the runtime create that COM object, each extern method is forwarded
 * to it by the dispatch id on its attribute, and events arrive through the listed source
 * interface.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[Guid("1E9DB500-6031-495A-A075-CE0EEAAB6BAA")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(ZTVXSuite.ITurboSearchXEvents))]
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public partial class TurboSearchXClass : ITurboSearchX, TurboSearchX, ITurboSearchXEvents_Event
	{
		/// <summary>
		/// Dispatch ids come from this control's own type library. The same method name has
		/// different ids in the sibling wrapper classes, so ids must not be copied between them.
		/// </summary>
		[DispId(201)]
		public virtual extern void Search();
		[DispId(203)]
		public virtual extern void SetSearchTypeState([In] ztvSearchTypes Search_Type, [In] bool Value);
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(227)]
		public virtual extern string ArcTypeName();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(231)]
		public virtual extern string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		/// <summary>
		/// -552 is the standard ActiveX dispatch id for showing a control's About box.
		/// </summary>
		[DispId(-552)]
		public virtual extern void AboutBox();
		[DispId(248)]
		public virtual extern void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
		[DispId(249)]
		public virtual extern void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
		[DispId(292)]
		public virtual extern bool GetAttributeState([In] ztvFileAttr Attr);
		[DispId(293)]
		public virtual extern bool GetAttributeExState([In] ztvFileAttr Attr);
		[DispId(294)]
		public virtual extern bool GetSearchTypeState([In] ztvSearchTypes SearchType);
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(295)]
		public virtual extern string GetZtvStr([In] int Code);
	}
}
