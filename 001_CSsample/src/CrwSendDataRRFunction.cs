/*
 * Defers a native send that also returns reply data. The outgoing text is encoded to bytes at
 * construction. DoCall pins those bytes and passes the reply pointer and the reply length by ref,
 * so the native call fills both fields in place.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSendDataRR関数のラッパークラス
	/// </summary>
	internal class CrwSendDataRRFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSendDataRR(Int16 iPortNo, Int16 iRetryCount, UInt32 lTimeOut, Int16 iDSRCheck, IntPtr lpData, Int16 iDataLength, ref IntPtr bpResDATA, ref Int16 piDataLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iRetryCount;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		public byte[] _lpData;
		public Int16 _iDataLength;
		public IntPtr _bpResDATA;
		public Int16 _piDataLength;

		public CrwSendDataRRFunction(Int16 iPortNo, Int16 iRetryCount, UInt32 lTimeOut, Int16 iDSRCheck, string lpData, Int16 iDataLength, ref IntPtr bpResDATA, ref Int16 piDataLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iRetryCount = iRetryCount;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			// ANSIのバイト列で保持し、Workerが呼び出すまで残す
			this._lpData = System.Text.Encoding.Default.GetBytes(lpData);
			this._iDataLength = iDataLength;
			// These are the initial reply values; DoCall replaces them with the native outputs.
			this._bpResDATA = bpResDATA;
			this._piDataLength = piDataLength;
		}

		protected unsafe override void DoCall()
		{
			// The pointer is only valid inside this block, and the byte count sent is
			// _iDataLength.
			fixed (byte* p = _lpData)
			{
				_ret = crwSendDataRR(_iPortNo, _iRetryCount, _lTimeOut, _iDSRCheck, (IntPtr)p, _iDataLength, ref _bpResDATA, ref _piDataLength);
			}
		}
	}
}
