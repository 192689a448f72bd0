/*
 * The control's COM interface type: IBioBridgeSDKX with the events of IBioBridgeSDKXEvents_Event.
 * CoClass makes New on this type create BioBridgeSDKXClass.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComImport]
	[Guid("C1340A2B-A7BD-4DE3-B271-86EF3EC9C441")]
	[CoClass(typeof(BioBridgeSDKXClass))]
	public interface BioBridgeSDKX : IBioBridgeSDKX, IBioBridgeSDKXEvents_Event
	{
	}
}
