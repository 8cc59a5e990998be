/*
 * Defers a native binary send that takes a file path and reports two status strings. The
 * constructor captures every argument in public fields. DoCall hands the fields to the native
 * function and passes the two status pointers by ref, so any new values come back in _bpCOMSTS and
 * _bpERRSEN. Form1 allocates those pointers as empty ANSI BSTRs before the call, and frees
 * whatever the fields hold once the result has been shown.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwIBBinarySend関数のラッパークラス
	/// </summary>
	internal class CrwIBBinarySendFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwIBBinarySend(Int16 iPortNo, Int16 iRetryCount, Int16 iDSRCheck, Int16 iCTSCheck, Int16 iWidth, Int16 iHeith, Int16 iStartX, UInt32 lTimeOut, UInt32 lComBufferSize, string strPathFileName, ref IntPtr COMSTS, ref IntPtr ERRSEN);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iRetryCount;
		public Int16 _iDSRCheck;
		public Int16 _iCTSCheck;
		public Int16 _iWidth;
		public Int16 _iHeith;
		public Int16 _iStartX;
		public UInt32 _lTimeOut;
		public UInt32 _lComBufferSize;
		/// <summary>
		/// The path is marshaled as an ANSI string, which is the default for a DllImport without a
		/// CharSet.
		/// </summary>
		public string _strPathFileName;
		public IntPtr _bpCOMSTS;
		public IntPtr _bpERRSEN;

		public CrwIBBinarySendFunction(Int16 iPortNo, Int16 iRetryCount, Int16 iDSRCheck, Int16 iCTSCheck, Int16 iWidth, Int16 iHeith, Int16 iStartX, UInt32 lTimeOut, UInt32 lComBufferSize, string strPathFileName, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iRetryCount = iRetryCount;
			this._iDSRCheck = iDSRCheck;
			this._iCTSCheck = iCTSCheck;
			this._iWidth = iWidth;
			this._iHeith = iHeith;
			this._iStartX = iStartX;
			this._lTimeOut = lTimeOut;
			this._lComBufferSize = lComBufferSize;
			this._strPathFileName = strPathFileName;
			this._bpCOMSTS = bpCOMSTS;
			this._bpERRSEN = bpERRSEN;
		}

		protected override void DoCall()
		{
			_ret = crwIBBinarySend(_iPortNo, _iRetryCount, _iDSRCheck, _iCTSCheck, _iWidth, _iHeith, _iStartX, _lTimeOut, _lComBufferSize, _strPathFileName, ref _bpCOMSTS, ref _bpERRSEN);
		}
	}
}
