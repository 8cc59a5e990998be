/*
 * Defers a native receive-buffer clear for one port: the constructor stores the port, and DoCall
 * runs the clear.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwComRXBufferClear関数のラッパークラス
	/// </summary>
	internal class CrwComRXBufferClearFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern bool crwComRXBufferClear(Int16 iPortNo);

		public Int16 _ret = 0;
		public Int16 _iPortNo;

		public CrwComRXBufferClearFunction(Int16 iPortNo, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
		}

		protected override void DoCall()
		{
			// Convert.ToInt16 maps the bool result to 1 for true and 0 for false.
			_ret = Convert.ToInt16(crwComRXBufferClear(_iPortNo));
		}
	}
}
