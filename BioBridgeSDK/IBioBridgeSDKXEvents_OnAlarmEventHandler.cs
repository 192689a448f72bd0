/*
 * Handler type for OnAlarm; AlarmType, EnrollNo and Verified all arrive as ints.
 */
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[ComVisible(false)]
	public delegate void IBioBridgeSDKXEvents_OnAlarmEventHandler([In] int AlarmType, [In] int EnrollNo, [In] int Verified);
}
