/*
 * Handler type for OnDoor, which passes only an int EventType.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnDoorEventHandler([In] int EventType);
}
