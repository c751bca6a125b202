/*
 * Declares four empty interfaces and silences warning 1591 (missing XML doc comments) around them.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    public interface IParam {
    }
    
    public interface ITAVX {
    }
    
    public interface IZTVX {
    }
    
    public partial interface IZipRunX {
    }
}

#pragma warning restore 1591
