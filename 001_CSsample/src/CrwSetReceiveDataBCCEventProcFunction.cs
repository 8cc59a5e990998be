/*
 * Defers setting a native callback for BCC data reception on one port, together with the ACK
 * response mode, timeout and event mask. Form1 passes null as the delegate when registration is
 * unchecked. DoCall keeps only the return code.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSetReceiveDataBCCEventProc関数のラッパークラス
	/// </summary>
	internal class CrwSetReceiveDataBCCEventProcFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSetReceiveDataBCCEventProc(Int16 iPortNo, Int16 iACKResponse, UInt32 lTimeOut, CallBack pEventProc, Int32 pParam, UInt32 lEvent);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iACKResponse;
		public UInt32 _lTimeOut;
		/// <summary>
		/// The delegate is marshaled to a function pointer. Form1 keeps the same instance in a
		/// field, so the callback remains referenced after this object is dropped.
		/// </summary>
		public CallBack _pEventProc;
		public Int32 _pParam;
		public UInt32 _lEvent;

		public CrwSetReceiveDataBCCEventProcFunction(Int16 iPortNo, Int16 iACKResponse, UInt32 lTimeOut, CallBack pEventProc, Int32 pParam, UInt32 lEvent, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iACKResponse = iACKResponse;
			this._lTimeOut = lTimeOut;
			this._pEventProc = pEventProc;
			this._pParam = pParam;
			this._lEvent = lEvent;
		}

		protected override void DoCall()
		{
			_ret = crwSetReceiveDataBCCEventProc(_iPortNo, _iACKResponse, _lTimeOut, _pEventProc, _pParam, _lEvent);
		}
	}
}
