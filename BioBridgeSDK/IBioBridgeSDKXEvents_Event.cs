/*
 * The control's events as .NET events, one per handler delegate. The runtime routes them to
 * IBioBridgeSDKXEvents_EventProvider, which joins them to the control's connection point.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	[ComEventInterface(typeof(IBioBridgeSDKXEvents), typeof(IBioBridgeSDKXEvents_EventProvider))]
	public interface IBioBridgeSDKXEvents_Event
	{
		event IBioBridgeSDKXEvents_OnActivateEventHandler OnActivate;
		event IBioBridgeSDKXEvents_OnClickEventHandler OnClick;
		event IBioBridgeSDKXEvents_OnCreateEventHandler OnCreate;
		event IBioBridgeSDKXEvents_OnDblClickEventHandler OnDblClick;
		event IBioBridgeSDKXEvents_OnDestroyEventHandler OnDestroy;
		event IBioBridgeSDKXEvents_OnDeactivateEventHandler OnDeactivate;
		event IBioBridgeSDKXEvents_OnKeyPressEventHandler OnKeyPress;
		event IBioBridgeSDKXEvents_OnPaintEventHandler OnPaint;
		event IBioBridgeSDKXEvents_OnConnectedEventHandler OnConnected;
		event IBioBridgeSDKXEvents_OnAttTransactionEventHandler OnAttTransaction;
		event IBioBridgeSDKXEvents_OnDisConnectedEventHandler OnDisConnected;
		event IBioBridgeSDKXEvents_OnDoorEventHandler OnDoor;
		event IBioBridgeSDKXEvents_OnFingerEventHandler OnFinger;
		event IBioBridgeSDKXEvents_OnAlarmEventHandler OnAlarm;
	}
}
