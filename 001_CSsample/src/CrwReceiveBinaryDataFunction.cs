using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwReceiveBinaryData関数のラッパークラス
	/// </summary>
	internal class CrwReceiveBinaryDataFunction : CrwFunction
	{
		/// <summary>
		/// crwReceiveBinaryData関数の変数
		/// </summary>
		[DllImport("PCardRW64.dll")]
		private static extern unsafe Int16 crwReceiveBinaryData(Int16 iPortNo, UInt32 lTimeOut, Int16 iDSRCheck, void* lpData, Int16 iDataLength, ref Int16 piDataLength);

		public Int16 _ret = 0;
		public Int16 _iPortNo;
		public UInt32 _lTimeOut;
		public Int16 _iDSRCheck;
		public byte[] _lpData;
		public Int16 _iDataLength;
		public Int16 _piDataLength;


		/// <summary>
		/// コンストラクタ。crwReceiveBinaryData関数の引数をコンストラクタで指定します。
		/// </summary>
		public unsafe CrwReceiveBinaryDataFunction(Int16 iPortNo, UInt32 lTimeOut, Int16 iDSRCheck, void* lpData,Int16 iDataLength, ref Int16 piDataLength, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._lTimeOut = lTimeOut;
			this._iDSRCheck = iDSRCheck;
			// The passed lpData pointer is ignored; results always land in this fresh array of
			// 1024 bytes (0x400), or of the requested length when that is larger.
			this._lpData = new byte[Math.Max(0x400, (int)iDataLength)];
			this._iDataLength = iDataLength;
			// Only the value of piDataLength is copied; the caller's variable is not updated, so
			// read _piDataLength after Call.
			this._piDataLength = piDataLength;
		}

		/// <summary>
		/// DLLのcrwReceiveBinaryData関数を実行する処理を定義
		/// </summary>
		protected unsafe override void DoCall()
		{
			// The native call writes into this pinned scratch buffer, which holds at least
			// _iDataLength bytes.
			byte[] cardn  = new byte[_lpData.Length];
			fixed (byte* c = cardn)
			{
				_ret = crwReceiveBinaryData(_iPortNo, _lTimeOut, _iDSRCheck, c, _iDataLength, ref _piDataLength);
				// The whole buffer is copied regardless of the received length; bytes past
				// _piDataLength are leftover zeros.
				for (int i = 0; i < _lpData.GetLength(0) ; i++) { _lpData[i] = cardn[i]; }
			}

		}

	}
}
