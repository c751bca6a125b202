/*
 * Declares ztvPartType, ten values from pt1mb at 0 to ptNoSplit at 9; each member's value is only
 * its position, not the size in its name.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("C723CD10-207C-4877-A22A-EBD998B2D69F")]
    public enum ztvPartType
    {
        pt1mb,
        ptFloppy_120mb,
        ptFloppy_144mb,
        ptFloppy_288mb,
        ptZipDisk_100mb,
        ptZipDisk_250mb,
        ptCDRom_650mb,
        ptCDRom_700mb,
        ptOtherSize,
        ptNoSplit
    }
}
