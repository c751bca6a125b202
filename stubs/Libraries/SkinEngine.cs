// Stands in for Sunisoft.IrisSkin.SkinEngine, the window-skinning component of frmMain and Main.
// It keeps the values it is given and skins nothing.
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;

namespace Sunisoft.IrisSkin
{
    public class SkinEngine : Component
    {
        public SkinEngine(Component owner) { }

        public int FormCaptionPosX { get; set; }
        public int FormCaptionPosY { get; set; }
        public string SerialNumber { get; set; }
        public string SkinFile { get; set; }
        public Stream SkinStreamMain { get; set; }
        public bool Active { get; set; }
        public bool SkinAllForm { get; set; }

        public void AddForm(Form form) { }
    }
}
