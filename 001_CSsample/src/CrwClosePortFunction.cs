/*
 * Wraps the native port-close call as a deferred function object: the constructor records the port
 * number, and DoCall later runs the call and keeps its Int16 return code in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwClosePort関数のラッパークラス
	/// </summary>
	internal class CrwClosePortFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwClosePort(Int16 iPortNo);

		public Int16 _ret = 0;
		public Int16 _iPortNo;

		public CrwClosePortFunction(Int16 iPortNo, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
		}

		protected override void DoCall()
		{
			_ret = crwClosePort(_iPortNo);
		}
	}
}
