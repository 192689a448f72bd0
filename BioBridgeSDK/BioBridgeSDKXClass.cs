/*
 * Exposes the terminal control as a COM class that .NET code can construct and call. Construction
 * creates the COM object registered under the class GUID, and each extern member forwards to that
 * object. Connections are opened over TCP/IP or a serial port. Nearly every call names its device
 * by DevNo; DisConnect is the one device call that takes none. Events from the control come back
 * through the source interface named on the class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	/// <summary>
	/// FCanCreate and FControl mark this as a creatable control. ClassInterfaceType.None means no
	/// class interface is generated, so calls go through the implemented interfaces.
	/// </summary>
	[ComImport]
	[Guid("17972781-9772-44F7-9255-E1E70418DA5C")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(IBioBridgeSDKXEvents))]
	public class BioBridgeSDKXClass : IBioBridgeSDKX, BioBridgeSDKX, IBioBridgeSDKXEvents_Event
	{
	/// <summary>
	/// The three font members share DispId -512, so COM treats them as the get, assign-by-value and
	/// assign-by-reference accessors of one Font property. set_Font takes its argument by ref.
	/// </summary>
	[SpecialName]
	[DispId(-512)]
		[MethodImpl(MethodImplOptions.InternalCall)]
	[return: MarshalAs(UnmanagedType.Interface)]
	[return: ComAliasName("stdole.IFontDisp")]
		public virtual extern stdole.IFontDisp get_Font();
		
		
	[DispId(-512)]
	[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
	public virtual extern void let_Font([In][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] stdole.IFontDisp Value);
		
		
		[SpecialName]
		[DispId(-512)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void set_Font([In][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] ref stdole.IFontDisp Value);
		
		/// <summary>
		/// Model and IP cross the boundary as BSTRs, while Password is an int, not a string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(217)]
		public virtual extern int Connect_TCPIP([In][MarshalAs(UnmanagedType.BStr)] string Model, [In] int DevNo, [In][MarshalAs(UnmanagedType.BStr)] string IP, [In] int Port, [In] int Password);
		
		
		/// <summary>
		/// Returns bool, and the option value comes back by replacing the string passed in Value.
		/// </summary>
		[DispId(218)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetSysOptions([In] int DevNo, [In][MarshalAs(UnmanagedType.BStr)] string Options, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string Value);
		
		
		[DispId(219)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DisConnect();
		
		
		[DispId(220)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int Connect_COM([In] int Port, [In] int DevNo, [In] int Baudrate, [In] int Password);
		
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(221)]
		public virtual extern int InitEvent([In] int DevNo);
		
		
		/// <summary>
		/// OnAtt, OnDoor and DoorEvent are in/out: their values go to the control and are
		/// overwritten by what it returns.
		/// </summary>
		[DispId(222)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int ReadRTLog([In] int DevNo, [In][Out] ref int OnAtt, [In][Out] ref int OnDoor, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string DoorEvent);
		
		
		/// <summary>
		/// Takes only a device number and returns no record fields; entry fields come back through
		/// the ref parameters of GetGeneralLogData.
		/// </summary>
		[DispId(223)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int ReadGeneralLog([In] int DevNo);
		
		
		/// <summary>
		/// EnrollNo is an int here, whereas OnAttTransaction passes EnrollNumber as a string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(224)]
		public virtual extern int GetGeneralLogData([In] int DevNo, [In][Out] ref int EnrollNo, [In][Out] ref int VerifyMode, [In][Out] ref int InOutMode, [In][Out] ref int Year, [In][Out] ref int Month, [In][Out] ref int Day, [In][Out] ref int Hour, [In][Out] ref int Minute, [In][Out] ref int Second, [In][Out] ref int Workcode);
		
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(225)]
		public virtual extern int ClearLog([In] int DevNo);
		
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(226)]
		public virtual extern int EnableReader([In] int DevNo);
		
		
		[DispId(227)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DisableReader([In] int DevNo);
		
		
		[DispId(228)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetDeviceStatus([In] int DevNo, [In] int StatusID, [In][Out] ref int Value);
		
		
		/// <summary>
		/// The time goes as six separate ints, so nothing on the .NET side checks that the date is
		/// valid.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(229)]
		public virtual extern int SetDeviceTime2([In] int DevNo, [In] int Year, [In] int Month, [In] int Day, [In] int Hour, [In] int Minute, [In] int Second);
		
		
		[DispId(230)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetDeviceTime([In] int DevNo, [In][Out] ref int Year, [In][Out] ref int Month, [In][Out] ref int Day, [In][Out] ref int Hour, [In][Out] ref int Minute, [In][Out] ref int Second);
		
		
		[DispId(231)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int ACUnlock([In] int DevNo, [In] int Delay);
		
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(232)]
		public virtual extern int ReadOfflineDoorEventData([In] int DevNo);
		
		
		/// <summary>
		/// The event time comes back as a string, unlike the split ints of GetDeviceTime.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(233)]
		public virtual extern int GetOfflineDoorEventData([In] int DevNo, [In][Out] ref int EventType, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string DateTime);
		
		
		[DispId(234)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int ClearOfflineDoorEventData([In] int DevNo);
		
		
		[DispId(235)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool ReadAllErrorCardData([In] int DevNo);
		
		
		[DispId(236)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetErrorCardData([In] int DevNo, [In][Out] ref int CardNo, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string DateTime);
		
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(237)]
		public virtual extern bool ClearErrorCard([In] int DevNo);
		
		
		/// <summary>
		/// Returns the device's firmware version by replacing the string passed in Version.
		/// </summary>
		[DispId(238)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int GetFirmwareVersion([In] int DevNo, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string Version);
		
		
		public virtual extern event IBioBridgeSDKXEvents_OnActivateEventHandler OnActivate;
		
		public virtual extern event IBioBridgeSDKXEvents_OnClickEventHandler OnClick;
		
		public virtual extern event IBioBridgeSDKXEvents_OnCreateEventHandler OnCreate;
		
		public virtual extern event IBioBridgeSDKXEvents_OnDblClickEventHandler OnDblClick;
		
		public virtual extern event IBioBridgeSDKXEvents_OnDestroyEventHandler OnDestroy;
		
		public virtual extern event IBioBridgeSDKXEvents_OnDeactivateEventHandler OnDeactivate;
		
		public virtual extern event IBioBridgeSDKXEvents_OnKeyPressEventHandler OnKeyPress;
		
		public virtual extern event IBioBridgeSDKXEvents_OnPaintEventHandler OnPaint;
		
		public virtual extern event IBioBridgeSDKXEvents_OnConnectedEventHandler OnConnected;
		
		public virtual extern event IBioBridgeSDKXEvents_OnAttTransactionEventHandler OnAttTransaction;
		
		public virtual extern event IBioBridgeSDKXEvents_OnDisConnectedEventHandler OnDisConnected;
		
		public virtual extern event IBioBridgeSDKXEvents_OnDoorEventHandler OnDoor;
		
		public virtual extern event IBioBridgeSDKXEvents_OnFingerEventHandler OnFinger;
		
		public virtual extern event IBioBridgeSDKXEvents_OnAlarmEventHandler OnAlarm;
	}
}
