/*
 * Handler type for the parameterless OnDestroy event, DispId 205.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnDestroyEventHandler();
}
