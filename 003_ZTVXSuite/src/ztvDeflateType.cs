/*
 * Declares ztvDeflateType, valued 0 to 3, which is passed as the Level argument of the clipboard
 * and buffer compression calls.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("F12BC2D2-F602-43FB-97E9-B37FD8C71B4F")]
    public enum ztvDeflateType
    {
        dtDeflateS,
        dtDeflateF,
        dtDeflateN,
        dtDeflateX
    }
}
