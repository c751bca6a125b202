#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("ZTVXSuite.IZipSearchXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("3684991A-258F-4383-A8C2-BDA4866C8B41")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    public partial class ZipSearchXClass : ZTVXSuite.IZipSearchX, ZTVXSuite.ZipSearchX, ZTVXSuite.IZipSearchXEvents_Event
    {
        
        // Methods
        
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Search();
        
        /// <summary>
        /// Sets one ztvSearchTypes flag in the native object, and the bool crosses as a COM
        /// boolean. DispId 203 here is unrelated to 203 in the other classes, because each class's
        /// dispatch IDs belong to its own interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetSearchTypeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvSearchTypes SearchType, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Takes no argument, so the BSTR it returns can depend only on state the native object
        /// already holds. The marshaler turns it into a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(227)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        
        /// <summary>
        /// FileName is passed in as a BSTR and marked In, so nothing is marshaled back into the
        /// caller's variable. The answer comes only through the returned string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(231)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Has the same parameter list as SetAttributeExState (ztvFileAttr, bool), so calling one
        /// in place of the other still compiles. Only DispIds 248 and 249 tell the two native
        /// entries apart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(248)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Writes the Ex variant of an attribute flag under its own DispId 249. Changing it with
        /// SetAttributeState does not touch this entry.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(249)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeExState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Uses -552, the standard dispatch ID that ActiveX controls reserve for showing an about
        /// box. That is why all four classes repeat this value while their positive IDs differ.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Reads a flag for one ztvFileAttr value, and the COM boolean result is marshaled to bool.
        /// It takes the same enum as SetAttributeState but calls a separate native entry, 292.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(292)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// Reads the Ex counterpart under DispId 293. It must stay distinct from
        /// GetAttributeState's 292, or late-bound callers would reach the wrong method.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(293)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeExState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// Takes the same ztvSearchTypes enum that SetSearchTypeState writes with. Any enum value,
        /// including one outside its named members, is passed through unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(294)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetSearchTypeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvSearchTypes SearchType);
        
        /// <summary>
        /// Managed code does no range check on Code, so any int goes straight to the native method.
        /// How an unknown code is handled is up to the native side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(295)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.InAttribute()] int Code);
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("ZTVXSuite.IZipSplitGlueXEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("29FFCDD5-17AA-443D-BA69-BAE29D056DB7")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class ZipSplitGlueXClass : ZTVXSuite.IZipSplitGlueX, ZTVXSuite.ZipSplitGlueX, ZTVXSuite.IZipSplitGlueXEvents_Event
    {
        
        // Methods
        
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GlueArchive();
        
        /// <summary>
        /// The ZipSplitGlueX class keeps the standard about-box ID -552, the same value used in the
        /// other three classes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// In this class GetZtvStr has DispId 203, while in ZipSearchXClass 203 is
        /// SetSearchTypeState. Dispatch IDs must never be copied between these classes by method
        /// name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.InAttribute()] int Code);
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("ZTVXSuite.IZipSplitterXEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("E5F6FE1C-26B9-4898-B5E2-89F3A4C0CA46")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class ZipSplitterXClass : ZTVXSuite.IZipSplitterX, ZTVXSuite.ZipSplitterX, ZTVXSuite.IZipSplitterXEvents_Event
    {
        
        // Methods
        
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int Compress();
        
        /// <summary>
        /// Returns the count as an int and takes no arguments, so its value depends on settings or
        /// work already held by the native object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(246)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetNumberOfVolumes();
        
        /// <summary>
        /// Reaches the native side through a separate DispId, 224, and returns a BSTR rather than
        /// an int. Its text is not derived from GetNumberOfVolumes on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(224)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetNumberOfVolumesStr();
        
        /// <summary>
        /// The size comes back as text, so parsing it and handling its format falls to the caller.
        /// No numeric conversion happens in this wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetSizeOfArchiveStr();
        
        /// <summary>
        /// Returns a BSTR under DispId 204, right after GetSizeOfArchiveStr's 203. Both strings
        /// come from the native object without managed processing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetVolumeSizeInBytesStr();
        
        /// <summary>
        /// Takes the archive type as an argument, so it answers for whichever ztvArcType is passed,
        /// not only for the archive the object currently holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(226)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsPasswordSupported([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// In this class ArcTypeName sits at DispId 236, not at 227 as in ZipSearchXClass.
        /// Same-named members in different classes do not share IDs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(236)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        
        /// <summary>
        /// PadChar is a 16-bit short, not a char, so a pad character must be cast. For example,
        /// (short)'-' passes 45 and (short)' ' passes 32.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(237)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string FileAttrToString([System.Runtime.InteropServices.InAttribute()] int Attr, [System.Runtime.InteropServices.InAttribute()] short PadChar);
        
        /// <summary>
        /// FileName crosses as an In BSTR. A null managed string is marshaled as a null BSTR, and
        /// the native side decides what that means.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(240)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Uses DispId 256 here, whereas ZipSearchXClass uses 248 for a method with the same name
        /// and signature. Each class must keep its own numbering.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(256)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Sets the Ex flag under 257. Like its sibling, it shares the parameter types
        /// (ztvFileAttr, bool), so a wrong call between the two is not caught at compile time.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(257)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeExState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Standard about-box dispatch ID, repeated in every class.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Returns an int with no parameters, so it reflects only what the native object currently
        /// holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(210)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int Count();
        
        /// <summary>
        /// Reads the flag that a ztvFileAttr selects, using DispId 225 in this class.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(225)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// Reads the Ex flag under DispId 229. The result is marshaled from a COM boolean.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(229)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeExState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// Takes a ztvCompressMethod and returns whether that method's flag is set in the native
        /// object. The enum value passes through without any managed check.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(238)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetCompressMethodState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvCompressMethod CM);
        
        /// <summary>
        /// Returns the text for an int code under this class's DispId 239.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(239)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.InAttribute()] int Code);
        
        /// <summary>
        /// Both sizes are passed as In BSTRs rather than numbers. The result is a 16-bit short, so
        /// it lies in -32768 through 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(241)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short CalcRatio([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Pkd, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string UnPkd);
        
        /// <summary>
        /// Returns the comment text the native object holds. The marshaler turns the BSTR into a
        /// managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(242)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetArchiveComment();
        
        /// <summary>
        /// Returns the encryption method as a plain int. Its values are defined by the native side,
        /// not by a managed enum.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(247)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetEncryptionMethod();
        
        /// <summary>
        /// Returns text under its own DispId 248, separate from GetEncryptionMethod's 247.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(248)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetEncryptionMethodStr();
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("ZTVXSuite.IZipTVXEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("2C898BC6-1593-423A-9BCE-E1FD6E945F4B")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class ZipTVXClass : ZTVXSuite.IZipTVX, ZTVXSuite.ZipTVX, ZTVXSuite.IZipTVXEvents_Event
    {
        
        // Methods
        
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern StdVCL.IStrings FilesInArchive();
        
        /// <summary>
        /// A false result is an ordinary return value, while a failed HRESULT surfaces as an
        /// exception. Callers need to handle both outcomes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool Activate();
        
        /// <summary>
        /// Takes a file name as an In BSTR and reports success as a bool. Whatever details it loads
        /// stay inside the native object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetFileInfo([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Returns a signed int. To read it as an unsigned 32-bit value, cast to uint; for example,
        /// -1 becomes 4294967295.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetFileCrc([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// The runtime's default COM marshaling converts the native OLE Automation date into a
        /// System.DateTime on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(208)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern System.DateTime GetFileDate([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// DispId 217 in this class. Each class numbers ArcTypeName differently.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(217)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        
        /// <summary>
        /// Same shape as the splitter's FileAttrToString but under DispId 218. PadChar still needs
        /// a cast, such as (short)'*' for 42.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(218)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string FileAttrToString([System.Runtime.InteropServices.InAttribute()] int Attr, [System.Runtime.InteropServices.InAttribute()] short PadChar);
        
        /// <summary>
        /// Takes an In BSTR file name and returns a BSTR. It is reached through DispId 221.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(221)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// This and the following Is* checks on a ztvArcType all share the signature ztvArcType →
        /// bool, across IDs 222 through 227 and 229 through 230. Calling the wrong one compiles
        /// without complaint.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(222)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcValid([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Answers for the archive type passed in, through DispId 223.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(223)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcCompressable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Answers for the passed ztvArcType through DispId 224. It is independent of
        /// IsArcCompressable's result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(224)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcDecompressable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Reports for the given ztvArcType through DispId 225.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(225)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcSearchable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Same signature as its neighbours, reached through DispId 226.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(226)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcVerifyable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Takes a ztvArcType and returns a COM boolean, through DispId 227.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(227)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcSplitable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Unlike the Is* methods around it, this returns an int, not a bool. Compare the result
        /// explicitly rather than treating it as true or false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(228)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int IsArchiveExt([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Extension);
        
        /// <summary>
        /// Returns a bool for the passed archive type through DispId 229.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(229)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsCommentEditable([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Shares the ztvArcType → bool shape, here through DispId 230.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(230)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsZipped([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
        
        /// <summary>
        /// Writes an attribute flag into the native object under this class's DispId 238.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(238)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Writes the Ex flag under 239. It does not touch the flag that SetAttributeState sets.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(239)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeExState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr, [System.Runtime.InteropServices.InAttribute()] bool Value);
        
        /// <summary>
        /// Standard about-box dispatch ID shared by all four classes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// Returns the size as a BSTR, so its result can be passed to CalcRatio's UnPkd parameter
        /// without conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetFileUnpackedSize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Returns a BSTR under DispId 207, matching the string type of CalcRatio's Pkd parameter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(207)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetFilePackedSize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Count uses DispId 282 here, against 210 in ZipSplitterXClass.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(282)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int Count();
        
        /// <summary>
        /// Reads an attribute flag through DispId 283.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(283)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// Reads the Ex flag through 284, right after GetAttributeState's 283.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(284)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeExState([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvFileAttr Attr);
        
        /// <summary>
        /// Passes any int code unchecked to the native object and returns its text.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(285)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.InAttribute()] int Code);
        
        /// <summary>
        /// Takes two In BSTR sizes and returns a 16-bit short. For example, it accepts the strings
        /// from GetFilePackedSize and GetFileUnpackedSize directly.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(286)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short CalcRatio([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Pkd, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string UnPkd);
        
        /// <summary>
        /// Declared last although its DispId, 203, falls between Activate's 202 and GetFileInfo's
        /// 204. Late-bound dispatch goes by ID, so declaration order here does not affect it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsUnSFXSupported([System.Runtime.InteropServices.InAttribute()] ZTVXSuite.ztvArcType ArcType);
    }
}
#pragma warning restore 1591
