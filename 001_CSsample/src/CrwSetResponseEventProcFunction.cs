/*
 * Defers setting a native response-event callback on one port, with a receive mode, timeout and
 * event mask. A null delegate is passed when registration is unchecked in Form1. DoCall stores the
 * Int16 result for the handler.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSetResponseEventProc関数のラッパークラス
	/// </summary>
	internal class CrwSetResponseEventProcFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSetResponseEventProc(Int16 iPortNo, Int16 iRecMode, UInt32 lTimeOut, CallBack pEventProc, Int32 pParam, UInt32 lEvent);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iRecMode;
		public UInt32 _lTimeOut;
		/// <summary>
		/// Form1 creates this delegate once and keeps it in a field, so the function pointer given
		/// to the native side stays backed by a live delegate.
		/// </summary>
		public CallBack _pEventProc;
		public Int32 _pParam;
		public UInt32 _lEvent;

		public CrwSetResponseEventProcFunction(Int16 iPortNo, Int16 iRecMode, UInt32 lTimeOut, CallBack pEventProc, Int32 pParam, UInt32 lEvent, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iRecMode = iRecMode;
			this._lTimeOut = lTimeOut;
			this._pEventProc = pEventProc;
			this._pParam = pParam;
			this._lEvent = lEvent;
		}

		protected override void DoCall()
		{
			_ret = crwSetResponseEventProc(_iPortNo, _iRecMode, _lTimeOut, _pEventProc, _pParam, _lEvent);
		}
	}
}
