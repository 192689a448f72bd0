/*
 * Handler type for the parameterless OnFinger event, DispId 213.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnFingerEventHandler();
}
