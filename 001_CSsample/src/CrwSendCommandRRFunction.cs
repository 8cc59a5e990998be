/*
 * Defers a native command send that also waits for and returns the reply. Beside the command code
 * and parameter, it takes a receive mode and a separate busy timeout. DoCall passes three output
 * pointers by ref, for a status string, an error-sense string and response data. The native call
 * updates those fields, and the code that handles the result reads them from the fields
 * afterwards.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSendCommandRR関数のラッパークラス
	/// </summary>
	internal class CrwSendCommandRRFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSendCommandRR(Int16 iPortNo, Int16 iRecMode, UInt32 lTimeOut, UInt32 lBusyTimeOut, Int16 iDSRCheck, string lpCommandCode, string lpCommandParameter, Int16 iParameterLength, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iRecMode;
		public UInt32 _lTimeOut;
		public UInt32 _lBusyTimeOut;
		public Int16 _iDSRCheck;
		public string _lpCommandCode;
		public string _lpCommandParameter;
		public Int16 _iParameterLength;
		/// <summary>
		/// These are copies of the caller's pointers; the constructor's ref parameters are read
		/// once and never written back.
		/// </summary>
		public IntPtr _bpCOMSTS;
		public IntPtr _bpERRSEN;
		public IntPtr _bpResDATA;

		public CrwSendCommandRRFunction(Int16 iPortNo, Int16 iRecMode, UInt32 lTimeOut, UInt32 lBusyTimeOut, Int16 iDSRCheck, string lpCommandCode, string lpCommandParameter, Int16 iParameterLength, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iRecMode = iRecMode;
			this._lTimeOut = lTimeOut;
			this._lBusyTimeOut = lBusyTimeOut;
			this._iDSRCheck = iDSRCheck;
			this._lpCommandCode = lpCommandCode;
			this._lpCommandParameter = lpCommandParameter;
			this._iParameterLength = iParameterLength;
			this._bpCOMSTS = bpCOMSTS;
			this._bpERRSEN = bpERRSEN;
			this._bpResDATA = bpResDATA;
		}

		protected override void DoCall()
		{
			_ret = crwSendCommandRR(_iPortNo, _iRecMode, _lTimeOut, _lBusyTimeOut, _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength, ref _bpCOMSTS, ref _bpERRSEN, ref _bpResDATA);
		}
	}
}
