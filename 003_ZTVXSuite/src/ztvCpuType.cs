/*
 * Declares the ztvCpuType COM enum: cptAuto is 0, then cpt80286, cpt80386 and cpt80486 are 1 to 3.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("1E6049AB-6401-42BE-AC53-C9E50680B54C")]
    public enum ztvCpuType
    {
        cptAuto,
        cpt80286,
        cpt80386,
        cpt80486
    }
}
