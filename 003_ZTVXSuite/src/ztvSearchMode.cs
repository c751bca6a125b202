/*
 * Declares ztvSearchMode, five values: smAsc 0, smBin 1, smDec 2, smHex 3 and smOct 4.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("CE981C4D-6557-4C75-A88E-4F9AFF0706D1")]
    public enum ztvSearchMode
    {
        smAsc,
        smBin,
        smDec,
        smHex,
        smOct
    }
}
