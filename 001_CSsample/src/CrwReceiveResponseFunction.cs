/*
 * Defers a native response receive that yields three outputs: a status string, an error-sense
 * string and response data. The constructor stores the mode, timeout and DSR settings with the
 * three initial pointers. DoCall passes the pointers by ref and keeps the Int16 return code.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwReceiveResponse関数のラッパークラス
	/// </summary>
	internal class CrwReceiveResponseFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwReceiveResponse(Int16 iPortNo, Int16 iRecMode, UInt32 lTimeOut, Int16 iDSRCheck, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iRecMode;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		/// <summary>
		/// These three pointers go out by ref, so after DoCall they hold whatever the native call
		/// left in them.
		/// </summary>
		public IntPtr _bpCOMSTS;
		public IntPtr _bpERRSEN;
		public IntPtr _bpResDATA;

		public CrwReceiveResponseFunction(Int16 iPortNo, Int16 iRecMode, UInt32 lTimeOut, Int16 iDSRCheck, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iRecMode = iRecMode;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			this._bpCOMSTS = bpCOMSTS;
			this._bpERRSEN = bpERRSEN;
			this._bpResDATA = bpResDATA;
		}

		protected override void DoCall()
		{
			_ret = crwReceiveResponse(_iPortNo, _iRecMode, _lTimeOut, _iDSRCheck, ref _bpCOMSTS, ref _bpERRSEN, ref _bpResDATA);
		}
	}
}
