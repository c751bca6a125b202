/*
 * Declares the ztvGZipExt COM enum: exNone is 0, exAppendGZ is 1 and exUnderScore is 2.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("EA01B7AE-0772-4EE4-91FE-CC708AF84931")]
    public enum ztvGZipExt
    {
        exNone,
        exAppendGZ,
        exUnderScore
    }
}
