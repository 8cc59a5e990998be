/*
 * Declares Form1's port state, its native entry points and the delegate shapes for handing back
 * results of the card reader/writer DLL calls, plus a small wrapper around the kernel32 profile
 * functions. classIniFile holds one file path, set in its constructor, and passes it to every read
 * and write, so all entries go to the same INI file.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Text;

namespace CS_sample
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Both state arrays hold 256 entries, so any index used with them must fall in the range 0
        /// to 255.
        /// </summary>
        public bool[] portflag = new bool[256];				//開いているポートの状態を保存
        public int    portcount=0;
        public byte[] CommEventFlag = new byte[256];

        private Worker myWorker1;
        private Worker myWorker2;
        private Worker myWorker3;
        public CallBack myCallBack;
        public CallBack myCallBack2;
        public CallBack3 myCallBack3;

        /// <summary>
        /// Each mask is a single distinct bit (0x4000 is bit 14, 0x8000 bit 15, 0x10000 bit 16), so
        /// they can be combined with OR and tested with AND against an event word.
        /// </summary>
        const int EVT_CRW_RLSD = 0x4000;
        const int EVT_CRW_BREAK = 0x8000;
        const int EVT_CRW_RING = 0x10000;

        [DllImport("PCardRW64.dll", EntryPoint = "crwClosePort")]
        private static extern Int16 crwClosePort(Int16 iPortNo);
        /// <summary>
        /// With CharSet.Ansi the string is marshaled as ANSI bytes; SysAllocStringByteLen copies
        /// len of them into a new BSTR that the caller owns and must free, and SysStringByteLen
        /// reports that byte length back.
        /// </summary>
        [DllImport("OleAut32.dll", EntryPoint = "SysAllocStringByteLen", ExactSpelling = true, CharSet = CharSet.Ansi)]
        private static extern IntPtr SysAllocStringByteLen(string sz, int len);
        [DllImport("OleAut32.dll", EntryPoint = "SysStringByteLen", ExactSpelling = true, CharSet = CharSet.Ansi)]
        private static extern int SysStringByteLen(IntPtr bstr);
        /// <summary>
        /// Counts bytes of the ANSI form, which can exceed string.Length when characters take two
        /// bytes in the active code page.
        /// </summary>
        [DllImport("Kernel32.dll", EntryPoint = "lstrlenA", ExactSpelling = true, CharSet = CharSet.Ansi)]
        private static extern int lstrlenA(string sz);

        /// <summary>
        /// In these result delegates, parameters typed ref IntPtr carry native pointers by
        /// reference, so a handler receives raw pointer values such as BSTRs, not managed strings.
        /// </summary>
        private delegate void CrwClosePortResultHandler(Int16 ret, Int16 portno);

        private delegate void CrwComRXBufferClearResultHandler(Int16 ret);

        ///
        ///通信ドライバ情報取得
        ///
        private delegate void CrwGetComDevInfoResultHandler(bool ret, ref IntPtr bpDriverDescBSTR, ref IntPtr bpProviderNameBSTR, ref IntPtr bpDriverDateBSTR, ref IntPtr bpDriverVersionBSTR);

        //
        //  通信ポート取得
        //
        private delegate void CrwGetPortNamesResultHandler(bool ret, IntPtr bpPortNames, Int16 piNumOfPort);

        ///
        ///CARDLINK CR-Wバイナリ送信
        ///
        private delegate void CrwIBBinarySendResultHandler(Int16 ret, ref System.IntPtr bpCOMSTS, ref System.IntPtr bpERRSEN);

        ///
        /// 通信ポートオープン
        /// 
        private delegate void CrwOpenPortResultHandler(Int16 ret, Int16 portno);

        //
        //  CARDLINK CR-Wデータ送信
        //
        private delegate void CrwPIDataSendResultHandler(Int16 ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN);

        //データ受信待機処理
        private delegate void CrwReceiveBinaryDataResultHandler(Int16 ret, byte[] lpData, ref Int16 piDataLength);

        //BCCつきデータ受信関数
        private delegate void CrwReceiveDataBCCResultHandler(Int16 ret, ref IntPtr bpResDATA, ref Int16 piDataLength);

        private delegate void CrwReceiveDataResultHandler(    Int16 ret, ref IntPtr bpResDATA, ref Int16 iDataLength);

        //CARDLINK CR-Wデータ受信
        private delegate void CrwReceiveResponseResultHandler(    Int16 ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN,ref IntPtr bpResDATA);

        private delegate void CrwSendBinaryDataQRResultHandler(    Int16 ret, Int16 iPortNo);

        //Wait機能つきコマンド送信
        private delegate void CrwSendCommandRRResultHandler(Int16 ret,ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN,ref IntPtr bpResDATA);

        private delegate void CrwSendCommandResultHandler(Int16 ret);

        private delegate void CrwSendDataBCCResultHandler(    Int16 ret, Int16 iPortNo);

        private delegate void CrwSendDataQRResultHandler(    Int16 ret);

        //Wait機能つきコマンド送信
        private delegate void CrwSendDataRRResultHandler(    Int16 ret, ref IntPtr bpResDATA, ref Int16 piDataLength);

        private delegate void CrwSendDataWRResultHandler(    Int16 ret);

        //通信ポートイベント設定(For NET EVENT PATTERN)
        private delegate void CrwSetCommEventProcResultHandler(Int16 ret, Int16 iPortNo, CallBack3 pCommEventProc);

        private delegate void CrwSetReceiveDataBCCEventProcResultHandler(Int16 ret);

        //レスポンスイベント通知関数設定
        private delegate void CrwSetResponseEventProcResultHandler(Int16 ret);

    }

///
///初期化ファイルクラス
/// ini file control class
/// 
    class classIniFile
    {
        /// <summary>
        /// Buffer capacity for ReadIni; GetPrivateProfileString truncates a longer value and
        /// null-terminates it, so at most 255 characters come back.
        /// </summary>
        const int BUFF_LEN = 256;                       /* バッファー長 */

        string m_strIniFilNam;                          /* ＩＮＩファイル名 */

        //WIN32ﾌﾟﾛｾｽ支援
        [DllImport("KERNEL32.DLL")]
        public static extern uint GetPrivateProfileString(
        string strSection,                  //【セクション】名(情報を読みだす場所)
        string strEntry,                    //『エントリー』名
        string strDefault,                  //もしもデータが読めなかったら、代わりに与えられる文字列
        System.Text.StringBuilder sbfBuff,  //ユーザ格納エリア
        uint uitSize,                       //格納エリアのサイズ
        string strFilNam                    //ＩＮＩファイル名
        );

        //WIN32ﾌﾟﾛｾｽ支援
        [DllImport("KERNEL32.DLL")]
        public static extern uint WritePrivateProfileString(
        string strSection,                  //【セクション】名(情報を読みだす場所)
        string strEntry,                    //『エントリー』名
        string strVal,                      //書き込みたい文字列
        string strFilNam                    //ＩＮＩファイル名
        );

        public classIniFile()
        {
            // A relative path is resolved against the process's current working directory, not the
            // executable's folder, so the file read depends on where the program was started.
            m_strIniFilNam = ".\\PCardRW64.ini";
        }

        public void WriteIni(string strSection, string strEntry, string strVal)
        {
            // Passing null as strVal removes the entry, and null as strEntry removes the whole
            // section.
            WritePrivateProfileString(strSection, strEntry, strVal, m_strIniFilNam);
        }
        /// <summary>
        /// A missing entry gives strDefault.
        /// </summary>
        public string ReadIni(string strSection, string strEntry, string strDefault)
        {
            StringBuilder sbfBuff = new StringBuilder(BUFF_LEN);

            // The size is given in characters from the StringBuilder's capacity; the count the API
            // returns is not used, so the result is simply the text up to the first null it wrote.
            GetPrivateProfileString(strSection, strEntry, strDefault,
                sbfBuff, Convert.ToUInt32(sbfBuff.Capacity), m_strIniFilNam);

            return (sbfBuff.ToString());
        }

    }
}
