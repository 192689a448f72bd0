/*
 * Handler type for OnAttTransaction: EnrollNumber as a BSTR string, then ten int parameters
 * matching the event.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnAttTransactionEventHandler([In][MarshalAs(UnmanagedType.BStr)] string EnrollNumber, [In] int Valid, [In] int AttSatus, [In] int VerifyMode, [In] int Year, [In] int Month, [In] int Day, [In] int Hour, [In] int Minute, [In] int Second, [In] int Workcode);
}
