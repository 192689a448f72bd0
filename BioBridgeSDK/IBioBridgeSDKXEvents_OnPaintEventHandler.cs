/*
 * Handler type for the parameterless OnPaint event, DispId 208.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnPaintEventHandler();
}
