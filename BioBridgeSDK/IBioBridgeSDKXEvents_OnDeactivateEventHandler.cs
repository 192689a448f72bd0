/*
 * Handler type for the parameterless OnDeactivate event, DispId 206.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnDeactivateEventHandler();
}
