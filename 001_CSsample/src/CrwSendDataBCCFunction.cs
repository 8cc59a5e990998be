/*
 * Defers a native data send with BCC and ACK handling for one port. The constructor turns the text
 * into bytes with Encoding.Default and keeps the array in a field, so the data outlives the caller
 * while DoCall waits to run.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSendDataBCC関数のラッパークラス
	/// </summary>
	internal class CrwSendDataBCCFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSendDataBCC(Int16 iPortNo, Int16 iACKCheck, Int16 iRetryCount, UInt32 lTimeOut, Int16 iDSRCheck, IntPtr lpData, Int16 iDataLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iACKCheck;
		public Int16 _iRetryCount;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		public byte[] _lpData;
		public Int16 _iDataLength;

		public CrwSendDataBCCFunction(Int16 iPortNo, Int16 iACKCheck, Int16 iRetryCount, UInt32 lTimeOut, Int16 iDSRCheck, string lpData, Int16 iDataLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iACKCheck = iACKCheck;
			this._iRetryCount = iRetryCount;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			// ANSIのバイト列で保持し、Workerが呼び出すまで残す
			this._lpData = System.Text.Encoding.Default.GetBytes(lpData);
			this._iDataLength = iDataLength;
		}

		protected unsafe override void DoCall()
		{
			// Pins the array only for the duration of the native call, so the pointer is valid
			// just inside this block. An empty string gives a zero-length array, and fixed then
			// yields a null pointer.
			fixed (byte* p = _lpData)
			{
				_ret = crwSendDataBCC(_iPortNo, _iACKCheck, _iRetryCount, _lTimeOut, _iDSRCheck, (IntPtr)p, _iDataLength);
			}
		}
	}
}
