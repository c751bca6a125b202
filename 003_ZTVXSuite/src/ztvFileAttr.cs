/*
 * Declares ztvFileAttr, nine values 0 to 8 counted in order rather than bit flags, so fsReadOnly |
 * fsHidden gives 3, which is fsSysFile.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("AF6D0BE5-DD43-43B8-B48F-C85AFC1253C9")]
    public enum ztvFileAttr
    {
        fsZeroAttr,
        fsReadOnly,
        fsHidden,
        fsSysFile,
        fsVolumeID,
        fsDirectory,
        fsArchive,
        fsCompressed,
        fsEncrypted
    }
}
