#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;

    /// <summary>
    /// Archive types under the names the program compares ArcType with: each value is the
    /// ztvArcType value of the same format. Names with no ztvArcType format get values past it.
    /// </summary>
    public enum ztvArchiveType
    {
        zarNOARCHIVE = (int)ztvArcType.atNA,
        zarACE = (int)ztvArcType.atAce,
        zarACEEXE = (int)ztvArcType.atAceExe,
        zarARC = (int)ztvArcType.atArc,
        zarARJ = (int)ztvArcType.atArj,
        zarARJA = (int)ztvArcType.atArj,
        zarARJB = (int)ztvArcType.atArjExe,
        zarBH = (int)ztvArcType.atBh,
        zarBLACKHOLE = (int)ztvArcType.atBhExe,
        zarCAB = (int)ztvArcType.atCab,
        zarCABINET = (int)ztvArcType.atCabExe,
        zarGZIP = (int)ztvArcType.atGZip,
        zarJAR = (int)ztvArcType.atJar,
        zarLHA = (int)ztvArcType.atLha,
        zarLHA1 = (int)ztvArcType.atLhaExe,
        zarLHA2 = (int)ztvArcType.atLzh,
        zarLHA3 = (int)ztvArcType.atLzhExe,
        zarPAK = (int)ztvArcType.atPak,
        zarRAR = (int)ztvArcType.atRar,
        zarTAR = (int)ztvArcType.atTar,
        zarZIP = (int)ztvArcType.atZip,
        zarZIPEXE = (int)ztvArcType.atZipExe,
        zarZIPX = (int)ztvArcType.atZipMV,
        zarZOO = (int)ztvArcType.atZoo,
        zarUNIXCOMPRESS = 100,
        zarZLIB = 101
    }
}
