/*
 * Carries a single float elapsed-time value, copied unchanged into a public field.
 */
using StdVCL;
using Microsoft.Win32;
using System.Windows.Forms;
namespace AxZTVXSuite
{
		public class IUnArjXEvents_OnElapsedTimeEvent
	{
		public float elapsedTime;
		public IUnArjXEvents_OnElapsedTimeEvent(float elapsedTime)
		{
			this.elapsedTime = elapsedTime;
		}
	}
	
}
