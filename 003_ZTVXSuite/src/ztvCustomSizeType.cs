/*
 * Declares the ztvCustomSizeType COM enum: stBytes is 0, stKB is 1 and stMB is 2.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("A8A958F8-6303-4DD1-8185-75CA44D428B4")]
    public enum ztvCustomSizeType
    {
        stBytes,
        stKB,
        stMB
    }
}
