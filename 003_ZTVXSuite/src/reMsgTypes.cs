namespace ZTVXSuite
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// These values must equal the integers the component uses, so they cannot be renumbered.
    /// Casting an integer outside the named set yields an unnamed enum value, not an exception.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("0B01B509-5475-4108-8336-4456434330E0")]
    public enum reMsgTypes
    {
        // [Guid("50C651CF-17E5-4966-B730-1F015BAF1FB1")]
        MT_ACTIVATE = 1,
        
        // [Guid("31A9D90E-97BA-44C9-AE76-A49B35C00189")]
        MT_DEACTIVATE = 2,
        
        // [Guid("25A3EE4F-983F-4570-8E6A-75890B76C479")]
        MT_TICK = 3,
        
        // [Guid("0B7F6A4A-FEA3-4360-A064-EFDBD1F625A5")]
        MT_WARNING = 4,
        
        // [Guid("E31D310E-0C54-41B5-A517-17166DE01E9C")]
        MT_REPORT = 5,
        
        // [Guid("0F216F4E-5144-4990-8B8A-E12121427331")]
        MT_INFO = 6,
        
        // [Guid("7D23C364-D19F-44A6-80E0-71C1C337C872")]
        MT_SUMMARY = 7,
        
        /// <summary>
        /// Values jump from 7 to 101. 1 to 7 are general message kinds, and 101 to 112 are the
        /// kinds tied to specific operations.
        /// </summary>
        // [Guid("1E88A7C0-91B1-4867-9931-E140EDB9FB16")]
        MT_UPD_PROGRESS_ESTIMATED = 101,
        
        // [Guid("D7A360AD-DEF1-43E1-9894-9C3722B2C49E")]
        MT_UPD_PROGRESS_COUNT = 102,
        
        // [Guid("8EC0BEBF-AA12-471C-B5DA-4FBCC508009E")]
        MT_ADD_FILE = 103,
        
        // [Guid("75AE5505-1B54-4D09-9691-3943A77E8B49")]
        MT_EXTRACT_FILE = 104,
        
        // [Guid("FB98CF9E-766A-46D4-98F8-7DF3E7F0A562")]
        MT_PASSWORD = 105,
        
        // [Guid("7629D5A9-0B71-44BA-B981-8CAB00B38F49")]
        MT_ERROR = 106,
        
        // [Guid("E0A12B13-EF8F-4DA6-9B26-7AB4FBE96D1F")]
        MT_NEXT_VOLUME = 107,
        
        // [Guid("B8F35FBA-9F78-41C5-ABF4-28324C93D360")]
        MT_ELAPSED_TIME = 108,
        
        // [Guid("D8E18210-C779-49C4-9D38-DCE3F4BC9820")]
        MT_EXTRACT_BEGIN = 109,
        
        // [Guid("58A54E0C-F4A4-49EF-8E0A-94F1DB2B38E2")]
        MT_EXTRACT_END = 110,
        
        // [Guid("3184C2A5-092B-4E36-AE4C-D751C71BA1B7")]
        MT_EXISTS_FILE = 111,
        
        /// <summary>
        /// This is the highest named value.
        /// </summary>
        // [Guid("B3023CCA-F111-43D8-8B7A-CEAFF6DF0E80")]
        MT_USER = 112,
    }
}
