/*
 * Defers a native receive that reads a response and its length for one port. The constructor
 * stores the settings and initial output values. DoCall passes the data pointer and the length by
 * ref, so the native call overwrites both fields. The results are then read from the fields.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwReceiveDataBCC関数のラッパークラス
	/// </summary>
	internal class CrwReceiveDataBCCFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwReceiveDataBCC(Int16 iPortNo, Int16 iACKResponse, UInt32 lTimeOut, Int16 iDSRCheck, ref IntPtr bpResDATA, ref Int16 piDataLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iACKResponse;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		public IntPtr _bpResDATA;
		/// <summary>
		/// Starts as the caller's value and is replaced in place by the native call.
		/// </summary>
		public Int16 _piDataLength;

		public CrwReceiveDataBCCFunction(Int16 iPortNo, Int16 iACKResponse, UInt32 lTimeOut, Int16 iDSRCheck, ref IntPtr bpResDATA, ref Int16 piDataLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iACKResponse = iACKResponse;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			this._bpResDATA = bpResDATA;
			this._piDataLength = piDataLength;
		}

		protected override void DoCall()
		{
			_ret = crwReceiveDataBCC(_iPortNo, _iACKResponse, _lTimeOut, _iDSRCheck, ref _bpResDATA, ref _piDataLength);
		}
	}
}
