/*
 * Declares ztvOutArcType, seven values from tyBh at 0 to tyJar at 6; tyZip is 3 while atZip in
 * ztvArcType is 30, so values do not carry across.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("A1C8CA92-30C8-4919-A971-4139349F89BA")]
    public enum ztvOutArcType
    {
        tyBh,
        tyCab,
        tyLzh,
        tyZip,
        tyTar,
        tyTarGzip,
        tyJar
    }
}
