/*
 * Joins the .NET events of IBioBridgeSDKXEvents_Event to the control. Given the control, it finds
 * the control's connection point for IBioBridgeSDKXEvents and advises itself as the sink; each call
 * the control makes on the sink runs the handlers added to the matching event. Dispose unadvises.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace BioBridgeSDK
{
	/// <summary>
	/// ClassInterfaceType.None means no class interface is generated, so the control sees this
	/// object only through the interfaces it implements, and calls it through IBioBridgeSDKXEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class IBioBridgeSDKXEvents_EventProvider : IBioBridgeSDKXEvents, IBioBridgeSDKXEvents_Event, IDisposable
	{
		private IConnectionPoint connectionPoint;
		/// <summary>
		/// Token returned by Advise; Unadvise needs this same value to remove this sink.
		/// </summary>
		private int cookie;

		/// <summary>
		/// The control must implement IConnectionPointContainer, or the cast throws before any sink
		/// is registered.
		/// </summary>
		public IBioBridgeSDKXEvents_EventProvider(object control)
		{
			Guid iid = typeof(IBioBridgeSDKXEvents).GUID;
			((IConnectionPointContainer)control).FindConnectionPoint(ref iid, out connectionPoint);
			// Once advised, the control can call the sink, so handlers should be added before the
			// control raises anything.
			connectionPoint.Advise(this, out cookie);
		}

		/// <summary>
		/// Removes the registration made by the constructor; after this the control no longer calls
		/// this sink.
		/// </summary>
		public void Dispose()
		{
			connectionPoint.Unadvise(cookie);
		}

		/// <summary>
		/// These events hold the handlers that the explicit sink methods below invoke.
		/// </summary>
		public event IBioBridgeSDKXEvents_OnActivateEventHandler OnActivate;
		public event IBioBridgeSDKXEvents_OnClickEventHandler OnClick;
		public event IBioBridgeSDKXEvents_OnCreateEventHandler OnCreate;
		public event IBioBridgeSDKXEvents_OnDblClickEventHandler OnDblClick;
		public event IBioBridgeSDKXEvents_OnDestroyEventHandler OnDestroy;
		public event IBioBridgeSDKXEvents_OnDeactivateEventHandler OnDeactivate;
		public event IBioBridgeSDKXEvents_OnKeyPressEventHandler OnKeyPress;
		public event IBioBridgeSDKXEvents_OnPaintEventHandler OnPaint;
		public event IBioBridgeSDKXEvents_OnConnectedEventHandler OnConnected;
		public event IBioBridgeSDKXEvents_OnAttTransactionEventHandler OnAttTransaction;
		public event IBioBridgeSDKXEvents_OnDisConnectedEventHandler OnDisConnected;
		public event IBioBridgeSDKXEvents_OnDoorEventHandler OnDoor;
		public event IBioBridgeSDKXEvents_OnFingerEventHandler OnFinger;
		public event IBioBridgeSDKXEvents_OnAlarmEventHandler OnAlarm;

		/// <summary>
		/// The null-conditional call makes a sink call with no handler attached return at once.
		/// </summary>
		void IBioBridgeSDKXEvents.OnActivate() { OnActivate?.Invoke(); }
		void IBioBridgeSDKXEvents.OnClick() { OnClick?.Invoke(); }
		void IBioBridgeSDKXEvents.OnCreate() { OnCreate?.Invoke(); }
		void IBioBridgeSDKXEvents.OnDblClick() { OnDblClick?.Invoke(); }
		void IBioBridgeSDKXEvents.OnDestroy() { OnDestroy?.Invoke(); }
		void IBioBridgeSDKXEvents.OnDeactivate() { OnDeactivate?.Invoke(); }
		/// <summary>
		/// Key is passed by reference, so a handler that changes it sends the new value back to the
		/// control.
		/// </summary>
		void IBioBridgeSDKXEvents.OnKeyPress([In][Out] ref short Key) { OnKeyPress?.Invoke(ref Key); }
		void IBioBridgeSDKXEvents.OnPaint() { OnPaint?.Invoke(); }
		void IBioBridgeSDKXEvents.OnConnected() { OnConnected?.Invoke(); }
		/// <summary>
		/// EnrollNumber arrives as a BSTR marshalled to a string; all eleven values go to the
		/// handlers unchanged and in the same order.
		/// </summary>
		void IBioBridgeSDKXEvents.OnAttTransaction([In][MarshalAs(UnmanagedType.BStr)] string EnrollNumber, [In] int Valid, [In] int AttSatus, [In] int VerifyMode, [In] int Year, [In] int Month, [In] int Day, [In] int Hour, [In] int Minute, [In] int Second, [In] int Workcode) { OnAttTransaction?.Invoke(EnrollNumber, Valid, AttSatus, VerifyMode, Year, Month, Day, Hour, Minute, Second, Workcode); }
		void IBioBridgeSDKXEvents.OnDisConnected() { OnDisConnected?.Invoke(); }
		void IBioBridgeSDKXEvents.OnDoor([In] int EventType) { OnDoor?.Invoke(EventType); }
		void IBioBridgeSDKXEvents.OnFinger() { OnFinger?.Invoke(); }
		/// <summary>
		/// The three ints are passed through as received.
		/// </summary>
		void IBioBridgeSDKXEvents.OnAlarm([In] int AlarmType, [In] int EnrollNo, [In] int Verified) { OnAlarm?.Invoke(AlarmType, EnrollNo, Verified); }
	}
}
