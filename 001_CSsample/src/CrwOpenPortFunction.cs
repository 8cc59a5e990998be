/*
 * Wraps the native crwOpenPort call for the CrwFunction Call path: the constructor stores the
 * arguments, and DoCall passes them to the DLL and keeps its return code in _ret for the result
 * handler to read.
 */
using System;
using System.Runtime.InteropServices;

namespace CS_sample
{
	/// <summary>
	/// crwOpenPort関数のラッパークラス
	/// </summary>
	internal class CrwOpenPortFunction : CrwFunction
	{
		/// <summary>
		/// crwOpenPort関数の変数
		/// </summary>
		public Int16 _ret = 0;
		[DllImport("PCardRW64.dll")]
		private static extern unsafe Int16 crwOpenPort(Int16 iPortNo, UInt32 lBaudRate, char* lpDataBit, char* lpParity);
		public Int16 _iPortNo;
		public UInt32 _lBaudRate;
		public char _lpDataBit;
		public char _lpParity;

		/// <summary>
		/// コンストラクタ。crwOpenPort関数の引数をコンストラクタで指定します。
		/// </summary>
		public unsafe CrwOpenPortFunction(Int16 iPortNo, UInt32 lBaudRate, char* lpDataBit, char* lpParity, CrwFunctionResultHandler crwFunctionResultHandler)
			: base(crwFunctionResultHandler)
		{
			this._iPortNo = iPortNo;
			this._lBaudRate = lBaudRate;
			// Only the one character behind each pointer is copied, so the caller's memory need
			// not outlive the constructor.
			this._lpDataBit = *lpDataBit;
			this._lpParity = *lpParity;
		}

		/// <summary>
		///  crwOpenPort関数を実行する処理を定義
		/// </summary>
		protected unsafe override void DoCall()
		{
			char dataBit = _lpDataBit;
			char parity = _lpParity;
			_ret = crwOpenPort(_iPortNo,_lBaudRate, &dataBit, &parity);
		}
	}
}
