/*
 * Declares ztvCompressionType (values 0 to 2); ctLzx is 2 while cmLzx in ztvCompressMethod is 6,
 * so values do not cast between them.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("09649E18-20ED-4EDF-B3AF-D6E53D05EC05")]
    public enum ztvCompressionType
    {
        ctStore,
        ctMsZip,
        ctLzx
    }
}
