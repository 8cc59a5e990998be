/*
 * Defers a native query for a port's driver details. The constructor copies the port and four
 * string pointers into fields. DoCall passes those fields by ref so the native call can replace
 * them. The results are read back from the fields, not from the caller's variables, because the
 * constructor never writes to its ref parameters.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwGetComDevInfo関数のラッパークラス
	/// </summary>
	internal class CrwGetComDevInfoFunction : CrwFunction
	{
		[DllImport("PCardRW64.dll")]
		private static extern bool crwGetComDevInfo(Int16 iPortNo, ref IntPtr bpDriveDesc, ref IntPtr bpProviderName, ref IntPtr bpDriverDate, ref IntPtr bpDriverVersion);

		/// <summary>
		/// Holds the native bool result; it stays false until DoCall has run.
		/// </summary>
		public bool _ret = false;
		public Int16 _iPortNo;
		public IntPtr _bpDriveDesc;
		public IntPtr _bpProviderName;
		public IntPtr _bpDriverDate;
		public IntPtr _bpDriverVersion;

		public CrwGetComDevInfoFunction(Int16 iPortNo, ref IntPtr bpDriveDesc, ref IntPtr bpProviderName, ref IntPtr bpDriverDate, ref IntPtr bpDriverVersion, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._bpDriveDesc = bpDriveDesc;
			this._bpProviderName = bpProviderName;
			this._bpDriverDate = bpDriverDate;
			this._bpDriverVersion = bpDriverVersion;
		}

		protected override void DoCall()
		{
			_ret = crwGetComDevInfo(_iPortNo, ref _bpDriveDesc, ref _bpProviderName, ref _bpDriverDate, ref _bpDriverVersion);
		}
	}
}
