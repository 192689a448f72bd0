/*
 * Handler type for OnKeyPress; Key is by ref, so handlers can change it.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnKeyPressEventHandler([In][Out] ref short Key);
}
