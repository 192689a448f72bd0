/*
 * Handler type for the parameterless OnConnected event, DispId 209.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnConnectedEventHandler();
}
