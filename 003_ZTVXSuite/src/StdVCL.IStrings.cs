namespace StdVCL
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The string list behind FileSpec, ExcludeSpec and the other list properties of the controls.
    /// </summary>
    [Guid("EE05DFE2-5549-11D0-9EA9-0020AF3D82DA")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IStrings
    {
        [DispId(1)]
        void Clear();
        [DispId(2)]
        void Add([In, MarshalAs(UnmanagedType.BStr)] string Item);
    }
}
