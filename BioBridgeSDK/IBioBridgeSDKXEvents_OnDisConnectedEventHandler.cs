/*
 * Handler type for the parameterless OnDisConnected event, DispId 211.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnDisConnectedEventHandler();
}
