/*
 * Handler type for the parameterless OnClick event, DispId 202.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnClickEventHandler();
}
