/*
 * Declares the ztvArcType COM enum, whose 36 members run from atNA at 0 to ztvArcTypeSEA_GLUE at
 * 35; IsPasswordSupported takes it.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("6C03E21C-AB8C-4F46-A89D-B0835AB226D5")]
    public enum ztvArcType
    {
        atNA,
        atUnsupported,
        atFileOpenErr,
        atUnknown,
        /// <summary>
        /// atAce = 4 and atAceExe = 5 restate what counting already gives, so a member inserted
        /// above them would duplicate 4.
        /// </summary>
        atAce = 4,
        atAceExe = 5,
        atArc,
        atArcExe,
        atArj,
        atArjExe,
        atBh,
        atBhExe,
        atCab,
        atCabExe,
        atGZip,
        atHA,
        atJar,
        atJarExe,
        atLha,
        atLhaExe,
        atLzh,
        atLzhExe,
        atMsGZ,
        atPak,
        atPakExe,
        atRar,
        atRarExe,
        atTar,
        atTarGZip,
        atUUE,
        atZip,
        atZipExe,
        atZipDS,
        atZipMV,
        atZoo,
        ztvArcTypeSEA_GLUE
    }
}
