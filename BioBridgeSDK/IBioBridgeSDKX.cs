/*
 * Declares the dual COM interface through which the terminal control is called. Because it is
 * imported as dual, .NET calls members through vtable slots in declared order, so the member order
 * here must match the control's type library. DispIds are used only when the interface is called
 * through IDispatch instead. BioBridgeSDKXClass repeats each member with the same DispId and
 * parameter shapes.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	/// <summary>
	/// FDual and FDispatchable let callers use either vtable calls or IDispatch by DispId.
	/// </summary>
	[Guid("C1340A2B-A7BD-4DE3-B271-86EF3EC9C441")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface IBioBridgeSDKX
	{
		/// <summary>
		/// The three font accessors come first in the vtable and share DispId -512, each a
		/// different accessor kind of one Font property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-512)]
		[SpecialName]
		[return: MarshalAs(UnmanagedType.Interface)]
		[return: ComAliasName("stdole.IFontDisp")]
		stdole.IFontDisp get_Font();
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-512)]
		[SpecialName]
		void let_Font([In][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] stdole.IFontDisp Value);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-512)]
		[SpecialName]
		void set_Font([In][MarshalAs(UnmanagedType.Interface)][ComAliasName("stdole.IFontDisp")] ref stdole.IFontDisp Value);
		
		/// <summary>
		/// Moving or inserting any member shifts the vtable slots of every later member and sends
		/// calls to the wrong native function.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(217)]
		int Connect_TCPIP([In][MarshalAs(UnmanagedType.BStr)] string Model, [In] int DevNo, [In][MarshalAs(UnmanagedType.BStr)] string IP, [In] int Port, [In] int Password);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(218)]
		bool GetSysOptions([In] int DevNo, [In][MarshalAs(UnmanagedType.BStr)] string Options, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string Value);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(219)]
		int DisConnect();
		
		[DispId(220)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int Connect_COM([In] int Port, [In] int DevNo, [In] int Baudrate, [In] int Password);
		
		[DispId(221)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int InitEvent([In] int DevNo);
		
		/// <summary>
		/// [Out][In] on a ref parameter makes the marshaler copy the value both ways; the order of
		/// the two attributes has no effect.
		/// </summary>
		[DispId(222)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ReadRTLog([In] int DevNo, [Out][In] ref int OnAtt, [Out][In] ref int OnDoor, [Out][In][MarshalAs(UnmanagedType.BStr)] ref string DoorEvent);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(223)]
		int ReadGeneralLog([In] int DevNo);
		
		/// <summary>
		/// All ten output fields are ints, with the date split into Year through Second and
		/// Workcode last.
		/// </summary>
		[DispId(224)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetGeneralLogData([In] int DevNo, [Out][In] ref int EnrollNo, [Out][In] ref int VerifyMode, [Out][In] ref int InOutMode, [Out][In] ref int Year, [Out][In] ref int Month, [Out][In] ref int Day, [Out][In] ref int Hour, [Out][In] ref int Minute, [Out][In] ref int Second, [Out][In] ref int Workcode);
		
		[DispId(225)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int ClearLog([In] int DevNo);
		
		[DispId(226)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int EnableReader([In] int DevNo);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(227)]
		int DisableReader([In] int DevNo);
		
		/// <summary>
		/// StatusID is input only; the queried value arrives in Value, separate from the int
		/// result.
		/// </summary>
		[DispId(228)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetDeviceStatus([In] int DevNo, [In] int StatusID, [Out][In] ref int Value);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(229)]
		int SetDeviceTime2([In] int DevNo, [In] int Year, [In] int Month, [In] int Day, [In] int Hour, [In] int Minute, [In] int Second);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(230)]
		int GetDeviceTime([In] int DevNo, [Out][In] ref int Year, [Out][In] ref int Month, [Out][In] ref int Day, [Out][In] ref int Hour, [Out][In] ref int Minute, [Out][In] ref int Second);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(231)]
		int ACUnlock([In] int DevNo, [In] int Delay);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(232)]
		int ReadOfflineDoorEventData([In] int DevNo);
		
		[DispId(233)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetOfflineDoorEventData([In] int DevNo, [Out][In] ref int EventType, [Out][In][MarshalAs(UnmanagedType.BStr)] ref string DateTime);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(234)]
		int ClearOfflineDoorEventData([In] int DevNo);
		
		/// <summary>
		/// Returns bool like GetSysOptions, GetErrorCardData and ClearErrorCard; all other device
		/// calls return int.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(235)]
		bool ReadAllErrorCardData([In] int DevNo);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(236)]
		bool GetErrorCardData([In] int DevNo, [Out][In] ref int CardNo, [Out][In][MarshalAs(UnmanagedType.BStr)] ref string DateTime);
		
		[DispId(237)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		bool ClearErrorCard([In] int DevNo);
		
		[DispId(238)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		int GetFirmwareVersion([In] int DevNo, [Out][In][MarshalAs(UnmanagedType.BStr)] ref string Version);
	}
}
