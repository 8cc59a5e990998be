/*
 * Defers a native binary send for one port. The raw bytes are copied into a managed array at
 * construction, because CallCrwFunction may queue DoCall on a worker after the caller's stack
 * buffer is gone.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSendBinaryDataQR関数のラッパークラス
	/// </summary>
	internal class CrwSendBinaryDataQRFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSendBinaryDataQR(Int16 iPortNo, UInt32 lTimeOut, Int16 iDSRCheck, Int16 iCTSCheck, byte[] lpData, Int16 iDataLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		public Int16 _iCTSCheck;
		public byte[] _lpData;
		public Int16 _iDataLength;

		public unsafe CrwSendBinaryDataQRFunction(Int16 iPortNo, UInt32 lTimeOut, Int16 iDSRCheck, Int16 iCTSCheck, void* lpData, Int16 iDataLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			this._iCTSCheck = iCTSCheck;
			// 呼出し元のバッファ(stackalloc 0x7FFFバイト)はここで写す
			this._lpData = new byte[Math.Max(0x400, (int)iDataLength)];
			Marshal.Copy((IntPtr)lpData, this._lpData, 0, this._lpData.Length);
			this._iDataLength = iDataLength;
		}

		protected override void DoCall()
		{
			// The byte array is passed as a pointer to its elements, and only _iDataLength tells
			// the native side how many bytes to send.
			_ret = crwSendBinaryDataQR(_iPortNo, _lTimeOut, _iDSRCheck, _iCTSCheck, _lpData, _iDataLength);
		}
	}
}
