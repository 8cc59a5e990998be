namespace CS_sample
{
	/// <summary>
	/// Crw関数の基本クラス。
	/// Call()を実行すると、継承先が持っているByRef及び戻り値を格納した変数が更新され、
	/// コンストラクタで指定した結果を受け取るEventHandlerを実行します。
	/// </summary>
	internal abstract class CrwFunction
	{
		/// <summary>
		/// 関数の結果を受け取るEventHandlerのデリゲートシグネチャ
		/// </summary>
		/// <param name="crwFunction">実行したCrw関数</param>
		public delegate void CrwFunctionResultHandler(CrwFunction crwFunction);

		/// <summary>
		/// 関数の結果を受け取るEventHandler
		/// </summary>
		protected event CrwFunctionResultHandler CrwFunctionResult;

		/// <summary>
		///関数を実行して、結果のハンドラを実行します。
		/// </summary>
		public void Call()
		{
			// The native call runs first so the handler sees the updated return value and output
			// fields.
			DoCall();
			// Throws if no handler was attached, since the event is invoked without a null check.
			CrwFunctionResult(this);
		}

		/// <summary>
		/// 関数を実行します。
		/// </summary>
		protected abstract void DoCall();

		/// <summary>
		/// コンストラクタ
		/// </summary>
		/// <param name="crwFunctionResultHandler">関数の結果を受け取るEventHandler</param>
		protected CrwFunction(CrwFunctionResultHandler crwFunctionResultHandler)
		{
			// Exactly one handler is attached per instance; Call reports only to it.
			this.CrwFunctionResult += new CrwFunctionResultHandler(crwFunctionResultHandler);
		}
	}
}
