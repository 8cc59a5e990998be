/*
 * Defers a plain native receive for one port. DoCall lets the native function update the data
 * pointer and the length fields by ref, and keeps its return code in _ret.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwReceiveData関数のラッパークラス
	/// </summary>
	internal class CrwReceiveDataFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern Int16 crwReceiveData(Int16 iPortNo, Int16 iDSRCheck, ref IntPtr bpResDATA, ref Int16 piDataLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public Int16 _iDSRCheck;
		public IntPtr _bpResDATA;
		/// <summary>
		/// Is updated by DoCall. The caller's variable passed to the constructor is left unchanged.
		/// </summary>
		public Int16 _iDataLength;

		public CrwReceiveDataFunction(Int16 iPortNo, Int16 iDSRCheck, ref IntPtr bpResDATA, ref Int16 iDataLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._iDSRCheck = iDSRCheck;
			this._bpResDATA = bpResDATA;
			this._iDataLength = iDataLength;
		}

		protected override void DoCall()
		{
			_ret = crwReceiveData(_iPortNo, _iDSRCheck, ref _bpResDATA, ref _iDataLength);
		}
	}
}
