/*
 * Defers a native query for the available port names. DoCall passes the name pointer and the count
 * fields by ref, so the native call fills those fields in place.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwGetPortNames関数のラッパークラス
	/// </summary>
	internal class CrwGetPortNamesFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern bool crwGetPortNames(ref IntPtr bpPortNames, ref Int16 piNumOfPort);

		public bool _ret = false;
		public IntPtr _bpPortNames;
		public Int16 _piNumOfPort;

		public CrwGetPortNamesFunction(ref IntPtr bpPortNames, ref Int16 piNumOfPort, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			// Only the values are copied; the constructor never writes back to its ref parameters.
			this._bpPortNames = bpPortNames;
			this._piNumOfPort = piNumOfPort;
		}

		protected override void DoCall()
		{
			_ret = crwGetPortNames(ref _bpPortNames, ref _piNumOfPort);
		}
	}
}
