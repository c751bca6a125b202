/*
 * Declares ztvStoredDirNames, eight values from sdNone at 0 to sdExplorer_UserDefineDefaultDir at
 * 7, numbered by position.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("A9632EA1-6D10-4D0B-94F8-4120AF7D5C34")]
    public enum ztvStoredDirNames
    {
        sdNone,
        sdAbsolute,
        sdAbsoluteNoDrv,
        sdAbsoluteNoRoot,
        sdRelative,
        sdRelativeStoreStart,
        sdExplorer_Auto,
        sdExplorer_UserDefineDefaultDir
    }
}
