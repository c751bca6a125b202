/*
 * Declares the ztvDateAttribute COM enum with three values: daFileDate 0, daSysDate 1 and
 * daMaxFileDate 2.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("FA58CCCB-6B99-48C0-B2A1-7F3A0C6D7779")]
    public enum ztvDateAttribute
    {
        daFileDate,
        daSysDate,
        daMaxFileDate
    }
}
