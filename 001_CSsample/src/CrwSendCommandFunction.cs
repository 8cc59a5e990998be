/*
 * Defers a native command send for one port. The command code, the parameter text and its length
 * are stored at construction. DoCall passes them with the timeout and DSR settings, and keeps only
 * the Int16 return code.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSendCommand関数のラッパークラス
	/// </summary>
	internal class CrwSendCommandFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSendCommand(Int16 iPortNo, UInt32 lTimeOut, Int16 iDSRCheck, string lpCommandCode, string lpCommandParameter, Int16 iParameterLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		/// <summary>
		/// Both strings are marshaled as ANSI, the DllImport default when no CharSet is given. A
		/// null string reaches the native side as a null pointer.
		/// </summary>
		public string _lpCommandCode;
		public string _lpCommandParameter;
		public Int16 _iParameterLength;

		public CrwSendCommandFunction(Int16 iPortNo, UInt32 lTimeOut, Int16 iDSRCheck, string lpCommandCode, string lpCommandParameter, Int16 iParameterLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			this._lpCommandCode = lpCommandCode;
			this._lpCommandParameter = lpCommandParameter;
			this._iParameterLength = iParameterLength;
		}

		protected override void DoCall()
		{
			_ret = crwSendCommand(_iPortNo, _lTimeOut, _iDSRCheck, _lpCommandCode, _lpCommandParameter, _iParameterLength);
		}
	}
}
