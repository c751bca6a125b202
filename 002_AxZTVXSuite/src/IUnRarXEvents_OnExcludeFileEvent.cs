/*
 * Holds one string argument, given to the constructor and kept in a public field that any code can
 * read or change.
 */
using System.Security.Permissions;
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;
using ComTypes = System.Runtime.InteropServices.ComTypes;
namespace AxZTVXSuite
{
    public class IUnRarXEvents_OnExcludeFileEvent
    {
        public string fileName;
        public IUnRarXEvents_OnExcludeFileEvent(string fileName)
        {
            // Stores the argument unchanged, with no null check.
            this.fileName = fileName;
        }
    }
}
