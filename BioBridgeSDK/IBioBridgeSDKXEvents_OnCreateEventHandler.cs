/*
 * Handler type for the parameterless OnCreate event, DispId 203.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnCreateEventHandler();
}
