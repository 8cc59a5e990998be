/*
 * Defers registering or removing a native comm-event callback for one port. The event mask is a
 * bit sum built by Form1. Form1 passes null as the callback to remove a registration, and on
 * result 0 updates its per-port flag from whether this callback was null.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwSetCommEventProc関数のラッパークラス
	/// </summary>
	internal class CrwSetCommEventProcFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwSetCommEventProc(Int16 iPortNo, CallBack3 pCommEventProc, Int32 pParam, UInt32 lEvent);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		/// <summary>
		/// Form1 stores this delegate in a field and reuses it across calls, so it stays reachable
		/// while the native side may call it.
		/// </summary>
		public CallBack3 _pCommEventProc;
		public Int32 _pParam;
		public UInt32 _lEvent;

		public CrwSetCommEventProcFunction(Int16 iPortNo, CallBack3 pCommEventProc, Int32 pParam, UInt32 lEvent, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._pCommEventProc = pCommEventProc;
			this._pParam = pParam;
			this._lEvent = lEvent;
		}

		protected override void DoCall()
		{
			_ret = crwSetCommEventProc(_iPortNo, _pCommEventProc, _pParam, _lEvent);
		}
	}
}
