/*
 * Runs work on its own background thread: a caller stores a CrwFunction and signals an auto-reset
 * event, and the thread loop wakes and invokes its Call until the exit event is signalled. Three
 * callback delegate signatures follow, each string argument marshalled as a BSTR.
 */
using System.Linq;
using System.Runtime.InteropServices;//COMインタフェース用に追加
using System.Threading;

namespace CS_sample
{
    /// <summary>
    /// スレッドクラス
    /// </summary>
    class Worker
    {
        System.Threading.EventWaitHandle _crwFunctionEvent = null;		//予約実行用イベントハンドル
        System.Threading.EventWaitHandle _exitThreadEvent = null;        //終了用イベントハンドル

        Thread _Thread = null;
        CrwFunction _crwFunction;
        public string _ThreadName;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="ThreadName">スレッド名</param>
        public Worker(string ThreadName)
        {
            _crwFunctionEvent = new System.Threading.AutoResetEvent(false);
            _exitThreadEvent = new System.Threading.AutoResetEvent(false);

            //スレッド生成
            _Thread = new System.Threading.Thread(ThreadRun);
            _Thread.IsBackground = true;
            _Thread.Start();

            //スレッド名登録
            _ThreadName = ThreadName;
        }
        public void CallCrwFunction(CrwFunction crwFunction)
        {
            _crwFunction = crwFunction;
            // Only one function slot exists, so a second call before the thread wakes replaces the
            // first, and repeated Sets collapse into one wake.
            _crwFunctionEvent.Set();
        }
        /// <summary>
        /// 終了用イベントを設定し、スレッドの終了を待つ
        /// </summary>
        public void TerminateThread()
        {
            _exitThreadEvent.Set();
            // Join waits for any running Call to return, since exit is checked only between calls.
            _Thread.Join();
        }

        private void ThreadRun()
        {
            System.Threading.WaitHandle[] waits = { _crwFunctionEvent, _exitThreadEvent };

            // WaitAny returns the signalled handle's index; 1 means the exit event, and any other
            // index runs the stored function.
            while (1 != System.Threading.WaitHandle.WaitAny(waits))
            {
                _crwFunction.Call();
            }
        }

        public string GetName()
        {
            return _ThreadName;
        }
    }
    public delegate int CallBack(short iPortNo, int lEvent, [MarshalAs(UnmanagedType.BStr)]string lpData, short iDataLength, int pParam);
    public delegate int CallBack2(short iPortNo, int lEvent, [MarshalAs(UnmanagedType.BStr)]string lpData, short iDataLength, int pParam);
    public delegate int CallBack3(short iPortNo, int lBufferLength, int lEvent, int pParam);
}
