/*
 * Declares the callbacks the control raises. Most are parameterless, such as OnActivate, OnClick
 * and OnPaint. OnKeyPress takes a by-ref key, and OnAttTransaction, OnDoor and OnAlarm carry
 * device data as parameters. It is a pure dispinterface, so the control reaches handlers by
 * DispId: DispIds 201 to 214 must match the control's, while member order does not matter.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComImport]
	[Guid("01E56390-D15A-419B-A599-DD89D56F6F7A")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	public interface IBioBridgeSDKXEvents
	{
		/// <summary>
		/// PreserveSig keeps each handler's signature as written, so no HRESULT is mapped to an
		/// exception.
		/// </summary>
		[DispId(201)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnActivate();
		
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(202)]
		void OnClick();
		
		[DispId(203)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnCreate();
		
		[DispId(204)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnDblClick();
		
		[DispId(205)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnDestroy();
		
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(206)]
		void OnDeactivate();
		
		/// <summary>
		/// Key is in/out, so a value a handler assigns is passed back to the control.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(207)]
		void OnKeyPress([In][Out] ref short Key);
		
		[DispId(208)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnPaint();
		
		[DispId(209)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnConnected();
		
		/// <summary>
		/// EnrollNumber arrives as a BSTR string, while OnAlarm and GetGeneralLogData use an int
		/// enroll number; the time arrives split into six ints.
		/// </summary>
		[DispId(210)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnAttTransaction([In][MarshalAs(UnmanagedType.BStr)] string EnrollNumber, [In] int Valid, [In] int AttSatus, [In] int VerifyMode, [In] int Year, [In] int Month, [In] int Day, [In] int Hour, [In] int Minute, [In] int Second, [In] int Workcode);
		
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(211)]
		void OnDisConnected();
		
		[DispId(212)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnDoor([In] int EventType);
		
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		[DispId(213)]
		void OnFinger();
		
		[DispId(214)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnAlarm([In] int AlarmType, [In] int EnrollNo, [In] int Verified);
	}
}
