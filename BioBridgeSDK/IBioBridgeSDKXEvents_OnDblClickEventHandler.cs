/*
 * Handler type for the parameterless OnDblClick event, DispId 204.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnDblClickEventHandler();
}
