/*
 * Declares ztvSortOptions, six values running from soUnsort at 0 through soByPath at 5.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("AB14C099-5CB2-4815-9481-60C2046A64B2")]
    public enum ztvSortOptions
    {
        soUnsort,
        soByName,
        soByType,
        soBySize,
        soByTime,
        soByPath
    }
}
