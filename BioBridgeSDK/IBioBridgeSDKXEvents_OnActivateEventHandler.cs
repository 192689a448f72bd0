/*
 * Handler type for the parameterless OnActivate event, DispId 201.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnActivateEventHandler();
}
