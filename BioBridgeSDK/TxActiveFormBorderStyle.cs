/*
 * Four border style values, numbered 0 to 3 in declaration order.
 */
using System;
using System.Runtime.InteropServices;

namespace BioBridgeSDK
{
	[Guid("BD8609FC-CA72-4A59-9146-807B31F63C16")]
	public enum TxActiveFormBorderStyle
	{
		afbNone,
		afbSingle,
		afbSunken,
		afbRaised
	}
}
