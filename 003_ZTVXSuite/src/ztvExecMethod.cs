/*
 * Declares the ztvExecMethod COM enum: emExecuteNoWait is 0 and emExecuteAndWait is 1.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("745DD873-CCAA-4B5C-9DBA-62312FC2BDBC")]
    public enum ztvExecMethod
    {
        emExecuteNoWait,
        emExecuteAndWait
    }
}
