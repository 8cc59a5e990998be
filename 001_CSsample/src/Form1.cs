/*
 * Drives a test form for the functions of PCardRW64.dll. Each click handler here reads its
 * parameters from the form's controls and packs them into a matching Crw...Function object. It
 * passes that object to CallCrwFunction together with a result invoker. The invoker casts the
 * finished object back and uses BeginInvoke to post its _ret and output fields to a result method,
 * which updates the result boxes, frees the BSTR buffers and reports the return code; some result
 * methods then chain a follow-up call chosen by option checkboxes. Handlers share portflag,
 * portcount and CommEventFlag, each indexed by port number minus one.
 */
using System;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Drawing.Text;

namespace CS_sample
{
    public partial class Form1 : Form
    {
        // ****************************************************************************
        //  メソッド：Form1
        //  機能：本アプリケーションフォームオンロード時の処理
        //  引数：なし
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
	public Form1()
        {
            string   strDllVersion = "";      // DLL File バージョン
            string   MyFileinfo;               // EXEファイルのバージョン情報

            // InitializeComponent has to run before anything below, because every control touched
            // afterwards, from the port combo boxes to CmbLog, is created there and would still be
            // null before it.
            InitializeComponent();

            // PCardRW64.dllのバージョン情報を取得
            if (GetVerion("PCardRW64.dll", ref strDllVersion) == false)
            {
                // Overwrites whatever GetVerion left in the string when it reports failure, so the
                // title's DLL slot always shows either a version or this not-found marker.
                strDllVersion = " File Not Found !! ";
            }
            // 関数テスト画面のタイトルの設定
            // Application.EXEのファイル情報の取得
            System.Reflection.Assembly SmpleAssembly = System.Reflection.Assembly.GetEntryAssembly();
            // This is the version of the entry assembly, the running executable, and not of the
            // DLL; the title below puts the two versions side by side.
            MyFileinfo = SmpleAssembly.GetName().Version.ToString();
            this.Text = "PCardRW64.Dll 関数Test Program C#2008 Ver:" + MyFileinfo + " [ DLL Ver:" + strDllVersion + " ]";  // Form1にタイトル項目追加

            // ====== 基本操作tabの各種設定 ======
            // 各種ポート番号を初期化
            this.opPortNo.SelectedIndex = 0;    // ポート番号
            // Index 0 picks the first entry of each port combo box; crwOpenPortResult and
            // ClosePort_Click treat a combo index as port number minus one, so every function tab
            // starts out on port 1.
            this.scrPortNo.SelectedIndex = 0;
            this.scPortNo.SelectedIndex = 0;
            this.rrPortNo.SelectedIndex = 0;
            this.cpPortNo.SelectedIndex = 0;
            this.repPortNo.SelectedIndex = 0;
            this.sdPortNo.SelectedIndex = 0;
            this.rdPortNo.SelectedIndex = 0;
            this.sdrrPortNo.SelectedIndex = 0;
            this.sbdqPortNo.SelectedIndex = 0;
            this.rbdPortNo.SelectedIndex = 0;
            this.repPortNo.SelectedIndex = 0;
            this.cepPortNo.SelectedIndex = 0;
            this.sdbccPortNo.SelectedIndex = 0;
            this.rdbccPortNo.SelectedIndex = 0;
            this.crxbcPortNo.SelectedIndex = 0;
            this.bccPortNo.SelectedIndex = 0;
            this.pidsPortNo.SelectedIndex = 0;
            this.ibbsPortNo.SelectedIndex = 0;
            // These are list positions, not values: OpenPort_Click maps opDataBit index 1 to '8'
            // and opParity index 1 to 'E', so the defaults open with 8 data bits and even parity,
            // while opBaudRate index 2 selects whatever baud text is third in its list.
            this.opBaudRate.SelectedIndex = 2; // ポートの設定: ボーレート
            this.opDataBit.SelectedIndex = 1;  //ポートの設定: データビット長
            this.opParity.SelectedIndex = 1;   // ポートの設定: パリティ
            this.sdData.Text = "\u0004\u0005";   // SendData QRのデフォルト値設定
            // TextLength counts characters, so the two-character default just set gives 2, and the
            // length box starts out showing 2.
            int iDefDataLen = this.sdData.TextLength;                  // 下の文字列長にも、このデフォルト値をコピー
            this.sdDatalen.Text = iDefDataLen.ToString();

            // === イベント発生設定tabの初期化 ===
            for (UInt16 i = 0; i < 256; i++)
            {
                // One flag per port number minus one, 256 entries in all. crwClosePortResult puts
                // a port's entry back to 0, and crwSendDataBCCResult only starts the receive event
                // setup for a port whose entry is still 0.
                CommEventFlag[i] = 0;  // イベント発生フラグの初期化
            }

            // 各種ワーカークラスのインスタンスを生成
            myWorker1 = new Worker("Worker1");
            // Three Worker instances are created up front under distinct names and kept in fields
            // for the rest of the class.
            myWorker2 = new Worker("Worker2");
            myWorker3 = new Worker("Worker3");

            //設定ログファイルの状態確認
            bool blnFileWrite = false;
            int iNameValue = 0;
            int iFileNameValue = 0;
            // "-1" is also the Logging value the freshly written file gets, and it falls to the
            // default case of the switch below, so a new or rebuilt file leaves CmbLog at index 0.
            string strLogValue = "-1"; //データ設定ログ無しで初期化

            // The path is relative, so the file is looked up in, and if needed written to, the
            // current working directory, which need not be the executable's folder.
            if (File.Exists(".\\PCardRW64.ini"))
            {
                //PCardRW64.iniファイル存在
                //iniファイルの読み込み
                StreamReader objReaderIni = new StreamReader(".\\PCardRW64.ini", Encoding.GetEncoding(932));
                 // Code page 932 is the Japanese Shift-JIS encoding; the whole file is read into
                 // one string and the reader closed before any parsing, and any rewrite below uses
                 // the same encoding.
                 string strStream = objReaderIni.ReadToEnd();
                 objReaderIni.Close();
                //[Application]のNameの値の読み込み
                 lookuptoken("Name", strStream, ref iNameValue, true);
                //[Application]のName以外のトークンを読み込み
                 nexttoken(strStream, ref iNameValue);
                //[Application]のDLL用NameのPCardRW64DLL INI Fileの読み込み
                 lookuptoken("PCardRW64DLL INI File", strStream, ref iFileNameValue, false);

                //[Application]のNameがPCardRW64DLL INI Fileではない ⇒ 新規ファイル作成(データ設定ログ無し)
                if (iNameValue == iFileNameValue)
                { //正常なトークンである
                    blnFileWrite = false;
                }
                else
                { //iNameValue != iFileNameValue
                    // A mismatch is treated like a missing file: the whole file is overwritten
                    // below with default sections, so any other settings it held are lost.
                    blnFileWrite = true;
                }
            }
            else
            {//PCardRW64.iniファイル不在
                //PCardRW64.iniが無い（新規ファイル作成)
                blnFileWrite = true;
            }

            if (blnFileWrite == true)
            { //新規ファイル作成
                // The false argument means overwrite rather than append, so the file ends up
                // containing only the default text below.
                StreamWriter objWriter = new StreamWriter(".\\PCardRW64.ini", false, Encoding.GetEncoding(932));
                // The four backslashes in the C# literal become two in the file, so the line
                // written is LogFileName=.\\PCardRW64_%03d.log; WriteLine also adds a line break
                // after the last WriteFileTimeOut entry.
                objWriter.WriteLine("[Application]\r\n" +
                                   "Name=PCardRW64DLL INI File\r\n" +
                                   "[Log]\r\n" +
                                   "Logging=-1\r\n" +
                                   "LogFileName=.\\\\PCardRW64_%03d.log\r\n" +
                                   "[Delay]\r\n" +
                                   "Delay=0\r\n" + 
                                   "[TimeOut]\r\n" + 
                                   "WriteFileTimeOut=5000"
                 );
                objWriter.Close();
                // Set again so the switch below sees the same Logging value that was just written
                // to the file.
                strLogValue = "-1"; //tabControlの初期化用

            }
            else
            { //LogMode再取得(正常なkeyを持つ)
                classIniFile clsIniF = new classIniFile();
                // Reads key Logging from section [Log] of the existing file; whatever text comes
                // back is only compared with the four case labels below, so a missing key or any
                // other value ends in index 0.
                strLogValue  = clsIniF.ReadIni("Log", "Logging", "");	//データ設定ログ
            }
            //トークンの設定値の読み込みを取得

            switch (strLogValue.Trim())
            {
                case "0":
                    CmbLog.SelectedIndex = 1;
                    break;
                case "1":
                    CmbLog.SelectedIndex = 2;
                    break;
                case "2":
                    CmbLog.SelectedIndex = 3;
                    break;
                case "3":
                    CmbLog.SelectedIndex = 4;
                    break;
                default:
                    //文字列が存在しない場合 
                    CmbLog.SelectedIndex = 0;
                    break;
            }
        }

        // ****************************************************************************
        //  メソッド：GetPortNames_Click
        //  機能：crwGetPortNames関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
	private void GetPortNames_Click(object sender, System.EventArgs e)
        {
            Int16 iNumOfPort = 0;
            
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            // Clearing and then calling Refresh repaints the boxes at once, so results from an
            // earlier call disappear before this call starts, even if the new result takes a while
            // to arrive.
            this.PortNames.Clear();
            this.PortNames.Refresh();
            this.NumOfPort.Clear();
            this.NumOfPort.Refresh();
            
            // The empty BSTR is handed by ref into the function object; crwGetPortNamesResult
            // frees the pointer the object returns in _bpPortNames, so this handler must not free
            // it itself.
            IntPtr pbpPortNames = ConvertStringToAnsiBSTR("");                                              // 可変長サイズのメモリ領域のアドレスの取得
            CallCrwFunction(new CrwGetPortNamesFunction(ref pbpPortNames, ref iNumOfPort, crwGetPortNamesResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// Unlike most result methods here it receives a bool rather than a numeric code, so it
        /// writes TRUE on green or FALSE on red into RetVal itself and does not call ErrMsg.
        /// </summary>
        private void crwGetPortNamesResult(bool ret, IntPtr bpPortNames, Int16 piNumOfPort)
        {
            if (ret == true)
            {
                this.PortNames.Text = ConvertAnsiBSTRToString(bpPortNames);
                this.NumOfPort.Text = piNumOfPort.ToString();
                // ===== 戻り値とエラー情報等を設定する =====
                this.label126.Text = "crwGetPortNames";
                this.RetVal.BackColor = Color.Green;
                this.RetVal.Text = ("TRUE");
            }
            else
            {
                // ===== 戻り値とエラー情報等を設定する =====
                this.label126.Text = "crwGetPortNames";
                this.RetVal.BackColor = Color.Red;
                this.RetVal.Text = ("FALSE");
            }
            // The free comes after both branches, so the buffer is released whether or not the
            // call succeeded, and only after its text has been copied into PortNames.
            Marshal.FreeBSTR(bpPortNames);  // BSTR型のため、メモリ領域の開放処理を行う
        }
        /// <summary>
        /// BeginInvoke queues crwGetPortNamesResult on the thread that owns the form and returns
        /// without waiting, so the controls are only touched on that thread whichever thread calls
        /// this invoker. The object array has to match the handler's parameter order: _ret,
        /// _bpPortNames, _piNumOfPort.
        /// </summary>
        private void crwGetPortNamesResultInvoker(CrwFunction crwFunction)
        {
            CrwGetPortNamesFunction FunctionPeer = (CrwGetPortNamesFunction)crwFunction;
            CrwGetPortNamesResultHandler d = new CrwGetPortNamesResultHandler(this.crwGetPortNamesResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpPortNames, FunctionPeer._piNumOfPort });
        }
        
        
        // ****************************************************************************
        //  メソッド：GetComDevInfo_Click
        //  機能：crwGetComDevInfo関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void GetComDevInfo_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            this.RefreshMsg();
            // The labels go back to bare captions because the result method only fills them on a
            // successful call with a non-empty description; in every other case they stay like
            // this.
            this.LbComDevInfo_0.Text = "Desc    :";
            this.LbComDevInfo_1.Text = "Provider:";
            this.LbComDevInfo_2.Text = "Date    :";
            this.LbComDevInfo_3.Text = "Version :";

            // Int16.Parse throws FormatException on empty or non-numeric combo text, and it runs
            // before any of the four BSTRs below are allocated.
            Int16 iPortNo = System.Int16.Parse(this.opPortNo.Text);                       // ポート番号
            // One empty BSTR per output value; crwGetComDevInfoResult converts and then frees all
            // four, whatever the return value.
            IntPtr pbpDriverDesc = ConvertStringToAnsiBSTR(string.Empty);                                 // 可変長サイズのメモリ領域のアドレスの取得
            IntPtr pbpProviderName = ConvertStringToAnsiBSTR(string.Empty);
            IntPtr pbpDriverDate = ConvertStringToAnsiBSTR(string.Empty);
            IntPtr pbpDriverVersion = ConvertStringToAnsiBSTR(string.Empty);
            CallCrwFunction(new CrwGetComDevInfoFunction(iPortNo, ref pbpDriverDesc, ref pbpProviderName, ref pbpDriverDate, ref pbpDriverVersion, crwGetComDevInfoResultInvoker));  // 非同期と同期処理を分けて実行
        }

        /// <summary>
        /// All four buffers are converted to strings first; they are shown only when ret is true
        /// and the description is not empty, while the four frees and the TRUE/FALSE report happen
        /// in every case.
        /// </summary>
        private void crwGetComDevInfoResult(bool ret, ref IntPtr bpDriverDescBSTR, ref IntPtr bpProviderNameBSTR, ref IntPtr bpDriverDateBSTR, ref IntPtr bpDriverVersionBSTR)
        {
            string strDriverDesc = ConvertAnsiBSTRToString(bpDriverDescBSTR);
            string strProviderName = ConvertAnsiBSTRToString(bpProviderNameBSTR);
            string strDriverDate = ConvertAnsiBSTRToString(bpDriverDateBSTR);
            string strDriverVersion = ConvertAnsiBSTRToString(bpDriverVersionBSTR);

            if (strDriverDesc != "")
            {
                if (ret == true)
                {
                    // The COM suffix is read from opPortNo when the result arrives, not taken from
                    // the port number the call was made with. Each tooltip repeats the value
                    // without its caption so long text can be read in full.
                    this.LbComDevInfo_0.Text = "Desc    :" + strDriverDesc + "(COM" + this.opPortNo.Text + ")";
                    toolTip1.SetToolTip(this.LbComDevInfo_0, strDriverDesc + "(COM" + this.opPortNo.Text + ")");
                    this.LbComDevInfo_1.Text = "Provider:" + strProviderName;
                    toolTip1.SetToolTip(this.LbComDevInfo_1, strProviderName);
                    this.LbComDevInfo_2.Text = "Date    :" + strDriverDate;
                    toolTip1.SetToolTip(this.LbComDevInfo_2, strDriverDate);
                    this.LbComDevInfo_3.Text = "Version :" + strDriverVersion;
                    toolTip1.SetToolTip(this.LbComDevInfo_3, strDriverVersion);
                }
            }
            Marshal.FreeBSTR(bpDriverDescBSTR);
            Marshal.FreeBSTR(bpProviderNameBSTR);
            Marshal.FreeBSTR(bpDriverDateBSTR);
            Marshal.FreeBSTR(bpDriverVersionBSTR);

            if (ret == true)
            {
                // ===== 戻り値とエラー情報等を設定する =====
                this.label126.Text = "crwGetComDevInfo";
                this.RetVal.BackColor = Color.Green;
                this.RetVal.Text = ("TRUE");
            }
            else
            {
                // ===== 戻り値とエラー情報等を設定する =====
                this.label126.Text = "crwGetComDevInfo";
                this.RetVal.BackColor = Color.Red;
                this.RetVal.Text = ("FALSE");
            }
        }
        private void crwGetComDevInfoResultInvoker(CrwFunction crwFunction)
        {
            CrwGetComDevInfoFunction FunctionPeer = (CrwGetComDevInfoFunction)crwFunction;
            CrwGetComDevInfoResultHandler d = new CrwGetComDevInfoResultHandler(this.crwGetComDevInfoResult);
            // The array follows the handler's parameter order: _ret, then _bpDriveDesc,
            // _bpProviderName, _bpDriverDate and _bpDriverVersion, which are the four buffers the
            // handler converts and frees.
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpDriveDesc, FunctionPeer._bpProviderName, FunctionPeer._bpDriverDate, FunctionPeer._bpDriverVersion });
        }


        // ****************************************************************************
        //  メソッド：OpenPort_Click
        //  機能：crwOpenPort関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private unsafe void OpenPort_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            this.RefreshMsg();

            Int16 iPortNo = System.Int16.Parse(this.opPortNo.Text);                       // ポート番号
            // UInt32.Parse rejects negative or non-numeric baud text with an exception before any
            // call is made.
            UInt32 ibaud = System.UInt32.Parse(this.opBaudRate.Text);                     // ボーレート

            char pcBitLen;
            // Index 0 sends '7'; index 1 and anything else, including -1 when nothing is selected,
            // send '8'. Choosing the second list entry therefore gives 8 data bits.
            switch (this.opDataBit.SelectedIndex)
            {
                case 0:
                    pcBitLen = '7';
                    break;
                case 1:
                    pcBitLen = '8';
                    break;
                default:
                    pcBitLen = '8';
                    break;
            }

            char pcParity;
            // Index 0 gives 'N', 1 gives 'E' and 2 gives 'O'; any other index falls back to 'E',
            // the same parity as the constructor's default index 1. The method is marked unsafe so
            // that the addresses of pcBitLen and pcParity can be taken for the call below.
            switch (this.opParity.SelectedIndex)
            {
                case 0:
                    pcParity = 'N';
                    break;
                case 1:
                    pcParity = 'E';
                    break;
                case 2:
                    pcParity = 'O';
                    break;
                default:
                    pcParity = 'E';
                    break;
            }
      
            //*char pcBitLen → &pcBitLen（アドレスで渡す引数は&）→ output->input
            CallCrwFunction(new CrwOpenPortFunction(iPortNo, ibaud, &pcBitLen, &pcParity, crwOpenPortResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// ret 0 means the port opened. portno is _iPortNo echoed back from the function object,
        /// and it is used to switch every other tab's port combo box to the port just opened.
        /// </summary>
        private void crwOpenPortResult(Int16 ret, Int16 portno)
        {
            if (ret == 0) // オープンに成功したら
            {
                // Index is port number minus one: opening port 3 selects index 2 in each combo
                // box, and a port number past the end of a combo's list makes SelectedIndex throw
                // ArgumentOutOfRangeException.
                this.scrPortNo.SelectedIndex = portno - 1;
                this.scPortNo.SelectedIndex = portno - 1;
                this.rrPortNo.SelectedIndex = portno - 1;
                this.cpPortNo.SelectedIndex = portno - 1;
                this.repPortNo.SelectedIndex = portno - 1;
                this.sdPortNo.SelectedIndex = portno - 1;
                this.rdPortNo.SelectedIndex = portno - 1;
                this.sdrrPortNo.SelectedIndex = portno - 1;
                this.sbdqPortNo.SelectedIndex = portno - 1;
                this.rbdPortNo.SelectedIndex = portno - 1;
                this.repPortNo.SelectedIndex = portno - 1;
                this.cepPortNo.SelectedIndex = portno - 1;
                this.sdbccPortNo.SelectedIndex = portno - 1;
                this.rdbccPortNo.SelectedIndex = portno - 1;
                this.crxbcPortNo.SelectedIndex = portno - 1;
                this.bccPortNo.SelectedIndex = portno - 1;
                this.pidsPortNo.SelectedIndex = portno - 1;
                this.ibbsPortNo.SelectedIndex = portno - 1;
                // portflag marks the port as open and portcount counts open ports;
                // crwClosePortResult reverses both on a successful close, so they only agree when
                // each open is matched by exactly one close.
                this.portflag[portno - 1] = true;
                this.portcount++;                                // カードの接続数をカウントアップ
            }

            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();
            // The Int16 code is cast to uint for ErrMsg; in the default unchecked context a
            // negative code such as -1 arrives as 4294967295.
            ErrMsg((uint)ret, "crwOpenPort");
        }

        private void crwOpenPortResultInvoker(CrwFunction crwFunction)
        {
            CrwOpenPortFunction FunctionPeer = (CrwOpenPortFunction)crwFunction;
            CrwOpenPortResultHandler d = new CrwOpenPortResultHandler(this.crwOpenPortResult);
            // Passing _iPortNo instead of reading the combo again means the result method works on
            // the port this call was made for.
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._iPortNo });
        }


        // ****************************************************************************
        //  メソッド：ClosePort_Click
        //  機能：crwClosePort関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void  ClosePort_Click(object sender, System.EventArgs e) 
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            this.RefreshMsg();
            // The port comes from cpPortNo's selected index rather than its text, as the other
            // handlers use; with nothing selected (index -1) it falls back to port 1.
            Int16 iPortNo;                  // ポート番号
            
            // コンボボックスのポート番号の最大値を超えていないかの確認を行う
            if (this.cpPortNo.SelectedIndex < 0)
            {  //コンボボックスを設定されていないとき
                iPortNo = 1;  
            }
            else
            {
                // Example: index 0 gives port 1 and index 3 gives port 4, the reverse of the
                // portno - 1 mapping in crwOpenPortResult.
                iPortNo = (Int16)(this.cpPortNo.SelectedIndex + 1);  //index01はCOM2を指す
            }
             CallCrwFunction(new CrwClosePortFunction(iPortNo, crwClosePortResultInvoker));  // 非同期と同期処理を分けて実行
        }

        /// <summary>
        /// On success the port's event flag goes back to 0, so a later crwSendDataBCCResult can set
        /// up the receive event for it again, and the open bookkeeping in portflag and portcount is
        /// reversed.
        /// </summary>
        private void crwClosePortResult(Int16 ret, Int16 portno)
        {
            if (ret == 0)    // クローズに成功したら
            {
                // portno - 1 must fall in 0..255 to index CommEventFlag; the same index is used
                // for portflag.
                this.CommEventFlag[portno - 1] = 0;    //フラグの初期化を行う

                this.portflag[portno - 1] = false;
                this.portcount--;                                // カードの接続数をカウントダウン
            }

            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwClosePort");
        }
        private void crwClosePortResultInvoker(CrwFunction crwFunction)
        {
            CrwClosePortFunction FunctionPeer = (CrwClosePortFunction)crwFunction;
            CrwClosePortResultHandler d = new CrwClosePortResultHandler(this.crwClosePortResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._iPortNo });
        }


        // ****************************************************************************
        //  メソッド：SendCommandRR_Click
        //  機能：crwSendCommandRR関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private  void SendCommandRR_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            this.RefreshMsg();
            this.scrCOMSTS.Clear();
            this.scrCOMSTS.Refresh();
            this.scrERRSEN.Clear();
            this.scrERRSEN.Refresh();
            this.scrResDATA.Clear();
            this.scrResDATA.Refresh();

            // Each entry is parsed separately, and any malformed text throws before the three
            // BSTRs below are allocated.
            Int16 iPortNo = System.Int16.Parse(this.scrPortNo.Text);   // ポート番号
            Int16 iRecMode = System.Int16.Parse(this.scrRecMode.Text);    // モ−ド(要因待またはEOT待)
            // Parsed as Int32 and then cast, so in the default unchecked context a typed -1
            // becomes 4294967295 instead of being rejected as UInt32.Parse would reject it; the
            // busy timeout below works the same way.
            UInt32 lTimeOut = (UInt32)(System.Int32.Parse(this.scrTimeOut.Text));   // タイムアウト時間
            UInt32 lBusyTimeOut = (UInt32)(System.Int32.Parse(this.scrBusyTimeOut.Text)); // [+PKR]ビジータイムアウト時間
            Int16 iDSRCheck = System.Int16.Parse(this.scrDSRCheck.Text);         // DSRCheckのチェック
            Int16 iCmParamLen;
            string sCmCode = this.scrCmdCode.Text;
            string sCmParam = this.scrCmdParam.Text;
            // The length is the parameter's character count; the Int16 cast wraps for text longer
            // than 32767 characters in an unchecked context.
            iCmParamLen = (Int16)this.scrCmdParam.TextLength;   //コマンドパラメータの文字列長の取得
            IntPtr pbpCOMSTS = ConvertStringToAnsiBSTR("");                                // 可変長サイズのメモリ領域のアドレスの取得
            IntPtr pbpERRSEN = ConvertStringToAnsiBSTR("");
            IntPtr pbpResDATA = ConvertStringToAnsiBSTR("");

            CallCrwFunction(new CrwSendCommandRRFunction(iPortNo, iRecMode, lTimeOut, lBusyTimeOut, iDSRCheck, sCmCode, sCmParam, iCmParamLen, ref pbpCOMSTS, ref pbpERRSEN, ref pbpResDATA, crwSendCommandRRResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// The three outputs are shown only when ret is 0; all three buffers are freed in every
        /// case, after any conversion, so none of these pointers may be used once this method
        /// returns.
        /// </summary>
        private void crwSendCommandRRResult(Int16 ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA)
        {
            if (ret == 0)    //送信：受信及びチェックのエラーが無いとき
            {
               this.scrCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);   //BSTR型をstringへ型変換
               this.scrERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);
               this.scrResDATA.Text = ConvertAnsiBSTRToString(bpResDATA);

                //データ長が長い場合、見づらい
                //ツールチップで見やすくするため
                //日本語は最大だと１６文字しか表示しないので注意
               toolTip1.SetToolTip(this.scrResDATA, this.scrResDATA.Text);
            }

            Marshal.FreeBSTR(bpCOMSTS);
            Marshal.FreeBSTR(bpERRSEN);
            Marshal.FreeBSTR(bpResDATA);

            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();  //戻り値→文字列
            ErrMsg((uint)ret, "crwSendCommandRR");
        }

        private void crwSendCommandRRResultInvoker(CrwFunction crwFunction)
        {
            CrwSendCommandRRFunction FunctionPeer = (CrwSendCommandRRFunction)crwFunction;
            CrwSendCommandRRResultHandler d = new CrwSendCommandRRResultHandler(this.crwSendCommandRRResult);
            // The array order has to match the handler: _ret, then _bpCOMSTS, _bpERRSEN and
            // _bpResDATA.
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpCOMSTS, FunctionPeer._bpERRSEN, FunctionPeer._bpResDATA });
        }

        
        // ****************************************************************************
        //  メソッド：SendCommand_Click
        //  機能：crwSendCommand関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void SendCommand_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            
            // crwSendCommand returns only a code, so this path allocates and frees no buffers.
            Int16 iPortNo = System.Int16.Parse(this.scPortNo.Text);   // ポート番号
            UInt32  lTimeOut = (UInt32)(System.Int32.Parse(this.scTimeOut.Text));   // タイムアウト時間
            Int16 iDSRCheck = System.Int16.Parse(this.scDSRCheck.Text);         // DSRCheckのチェック
            
            Int16 iCmParamLen; 
            string sCmCode = this.scCmdCode.Text;
            string sCmParam = this.scCmdParam.Text;
            iCmParamLen = (Int16)this.scCmdParam.TextLength;    //コマンドパラメータの文字列長の取得
            CallCrwFunction(new CrwSendCommandFunction(iPortNo, lTimeOut, iDSRCheck, sCmCode, sCmParam, iCmParamLen, crwSendCommandResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// After reporting the code it may chain a receive, whatever the code was: OpSendCommand1
        /// calls ReceiveResponse_Click at once, and OpSendCommand2 switches to tabPage5, checks
        /// repEntry and runs SetResponseEventProc_Click. The null arguments stand for no sender and
        /// no event data.
        /// </summary>
        private void crwSendCommandResult(Int16 ret)
        {
            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();  //戻り値→文字列
            ErrMsg((uint)ret, "crwSendCommand");
            if (OpSendCommand1.Checked == true)
            {
                ReceiveResponse_Click(null, null);
            }
            else if (OpSendCommand2.Checked == true)
            {
                SSTab1.SelectedTab = tabPage5;
                this.repEntry.Checked = true;   // クラス:repEntryのコントロールプロパティ=チェック状態を取得
                SetResponseEventProc_Click(null, null);
            }
        }
        private void crwSendCommandResultInvoker(CrwFunction crwFunction)
        {
            CrwSendCommandFunction FunctionPeer = (CrwSendCommandFunction)crwFunction;
            CrwSendCommandResultHandler d = new CrwSendCommandResultHandler(this.crwSendCommandResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret });
        }


        // ****************************************************************************
        //  メソッド：ReceiveResponse_Click
        //  機能：crwReceiveResponse関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void ReceiveResponse_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            this.rrCOMSTS.Clear();
            this.rrCOMSTS.Refresh();
            this.rrERRSEN.Clear();
            this.rrERRSEN.Refresh();
            this.rrResDATA.Clear();
            this.rrResDATA.Refresh();

            // All parameters come from the rr controls, so a receive chained from
            // crwSendCommandResult uses the port, mode and timeout set on this tab, not those of
            // the send tab.
            Int16 iPortNo = System.Int16.Parse(this.rrPortNo.Text);    // ポート番号
            Int16 iRecMode = System.Int16.Parse(this.rrRecMode.Text);    // モ−ド(要因待またはEOT待)
            // Same Int32-then-cast conversion as the other timeouts: a negative entry wraps to a
            // large unsigned value in the default unchecked context.
            UInt32 ltimeout = (UInt32)(System.Int32.Parse(this.rrTimeOut.Text));   // タイムアウト時間
            Int16 iDSRCheck = System.Int16.Parse(this.rrDSRCheck.Text);         // DSRCheckのチェック
            IntPtr pbpCOMSTS = ConvertStringToAnsiBSTR("");                                // 可変長サイズのメモリ領域のアドレスの取得
            IntPtr pbpERRSEN = ConvertStringToAnsiBSTR("");
            IntPtr pbpResDATA = ConvertStringToAnsiBSTR("");
            
            CallCrwFunction(new CrwReceiveResponseFunction(iPortNo, iRecMode, ltimeout, iDSRCheck, ref pbpCOMSTS, ref pbpERRSEN, ref pbpResDATA, crwReceiveResponseResultInvoker));  // 非同期と同期処理を分けて実行
        }

        private void crwReceiveResponseResult(Int16 ret, ref IntPtr bpCOMSTS, ref IntPtr bpERRSEN, ref IntPtr bpResDATA)
        {
            // Codes 0, 1 and 2 all carry output worth showing; for any other code the boxes keep
            // the empty state the click handler left them in.
            if ((0 == ret) || (1 == ret) || (2 == ret))    // 受信成功、受信エラー、チェックエラーのとき
            {
                this.rrCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);
                this.rrERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);
                this.rrResDATA.Text = ConvertAnsiBSTRToString(bpResDATA);

                //データ長が長い場合、見づらい
                //ツールチップで見やすくするため
                //日本語は最大だと１６文字しか表示しないので注意
                toolTip1.SetToolTip(this.rrResDATA, this.rrResDATA.Text);
            }

            // Released in every case and only after the text has been copied into the boxes above.
            Marshal.FreeBSTR(bpCOMSTS);
            Marshal.FreeBSTR(bpERRSEN);
            Marshal.FreeBSTR(bpResDATA);
            
            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwReceiveResponse");
        }

        private void crwReceiveResponseResultInvoker(CrwFunction crwFunction)
        {
            CrwReceiveResponseFunction FunctionPeer = (CrwReceiveResponseFunction)crwFunction;
            CrwReceiveResponseResultHandler d = new CrwReceiveResponseResultHandler(this.crwReceiveResponseResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpCOMSTS, FunctionPeer._bpERRSEN, FunctionPeer._bpResDATA });
        }
        
        
        // ****************************************************************************
        //  メソッド：SendDataWR_Click
        //  機能：crwSendDataWR関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void SendDataWR_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            
            // Reads the same sd controls as SendDataQR_Click; the two handlers differ only in the
            // function object they create.
            Int16 iPortNo = System.Int16.Parse(this.sdPortNo.Text);    // ポート番号
            Int16 iDSRCheck = System.Int16.Parse(this.sdDSRCheck.Text);  // DSR信号チェック
            UInt32 lTimeOut = (UInt32)(System.Int32.Parse(this.sdTimeOut.Text));  // タイムアウト時間
            Int16 iSendDataLen;
            string sSendData = this.sdData.Text;
            // The length is the character count of sdData; the Int16 cast wraps for text longer
            // than 32767 characters in an unchecked context.
            iSendDataLen = (Int16)this.sdData.TextLength;   //送信データの文字列長の取得
            CallCrwFunction(new CrwSendDataWRFunction(iPortNo, lTimeOut, iDSRCheck, sSendData, iSendDataLen, crwSendDataWRResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// Only a return code comes back, so there is nothing to convert or free.
        /// </summary>
        private void crwSendDataWRResult(Int16 ret)
        {
            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();  //戻り値→文字列
            ErrMsg((uint)ret, "crwSendDataWR");
        }
        private void crwSendDataWRResultInvoker(CrwFunction crwFunction)
        {
            CrwSendDataWRFunction FunctionPeer = (CrwSendDataWRFunction)crwFunction;
            CrwSendDataWRResultHandler d = new CrwSendDataWRResultHandler(this.crwSendDataWRResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret });
        }
        
        // ****************************************************************************
        //  メソッド：SendDataQR_Click
        //  機能：crwSendDataQR関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void SendDataQR_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();

            Int16 iPortNo = System.Int16.Parse(this.sdPortNo.Text);    // ポート番号
            Int16 iDSRCheck = System.Int16.Parse(this.sdDSRCheck.Text);   // DSR信号チェック
            UInt32 lTimeOut = (UInt32)(System.Int32.Parse(this.sdTimeOut.Text));   // タイムアウト時間
            Int16 iSendDataLen;
            string sSendData = this.sdData.Text;
            iSendDataLen = (Int16)this.sdData.TextLength;    //送信データの文字列長の取得
            CallCrwFunction(new CrwSendDataQRFunction(iPortNo, lTimeOut, iDSRCheck, sSendData, iSendDataLen, crwSendDataQRResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// TxtTimeSendData is parsed before anything else, so non-numeric text there throws before
        /// RetVal and ErrMsg report the call's code. The value is the millisecond pause given to
        /// Thread.Sleep before a chained receive.
        /// </summary>
        private void crwSendDataQRResult(Int16 ret)
        {
            int nTime = System.Int32.Parse(this.TxtTimeSendData.Text);
            // ===== 戻り値とエラー情報等を設定する =====
            this.RetVal.Text = ret.ToString();  //戻り値→文字列
            ErrMsg((uint)ret, "crwSendDataQR");

            // The two options are tested with separate ifs, not else-if, so with both checked a
            // text receive and then a binary receive run, each after its own pause; with a 100 ms
            // setting that is 200 ms in total.
            if (OpSendData1.Checked == true)
            {
                // 指定したミリ秒数、現在のスレッドを中断する
                Thread.Sleep(nTime);
                ReceiveData_Click(null, null);
            }
            if (OpSendData2.Checked == true)
            {
                // 指定したミリ秒数、現在のスレッドを中断する
                Thread.Sleep(nTime);
                ReceiveBinaryData_Click(null, null);
                // The view moves to tabPage4 only after ReceiveBinaryData_Click has been called.
                SSTab1.SelectedTab = tabPage4;
            }
        }
        private void crwSendDataQRResultInvoker(CrwFunction crwFunction)
        {
            CrwSendDataQRFunction FunctionPeer = (CrwSendDataQRFunction)crwFunction;
            CrwSendDataQRResultHandler d = new CrwSendDataQRResultHandler(this.crwSendDataQRResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret });
        }
        
        // ****************************************************************************
        //  メソッド：ReceiveData_Click
        //  機能：crwReceiveData関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void ReceiveData_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            this.rdResData.Clear();
            this.rdResData.Refresh();
            this.rdDataLen.Clear();
            this.rdDataLen.Refresh();
            Int16 iPortNo;          // ポート番号
            Int16 iDSRCheck;          // DSR信号チェック
            // Starts at 0 and is handed by ref to the function object; the result method shows the
            // length returned in _iDataLength.
            Int16 iDataLen = 0;        // データ長
            IntPtr pbpResDATA = ConvertStringToAnsiBSTR("");                      // 可変長サイズのメモリ領域のアドレスの取得
            iPortNo = System.Int16.Parse(this.rdPortNo.Text);
            iDSRCheck = System.Int16.Parse(this.rdDSRCheck.Text);
            CallCrwFunction(new CrwReceiveDataFunction(iPortNo, iDSRCheck, ref pbpResDATA, ref iDataLen, crwReceiveDataResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// Data and length are shown only when ret is 0; the buffer is freed in every case, after
        /// conversion.
        /// </summary>
        private void crwReceiveDataResult(Int16 ret, ref IntPtr bpResDATA, ref Int16 iDataLength)
        {
            if (ret == 0)    // 受信に成功したら
            {
                this.rdResData.Text = ConvertAnsiBSTRToString(bpResDATA);  //BSTR型をstringへ型変換

                this.rdDataLen.Text = iDataLength.ToString();
               
                //データ長が長い場合、見づらい
                //ツールチップで見やすくするため
                //日本語は最大だと１６文字しか表示しないので注意
                toolTip1.SetToolTip(this.rdResData, this.rdResData.Text);
            }
            Marshal.FreeBSTR(bpResDATA);

            // ===== 戻り値とエラー情報等を設定する =====
            RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwReceiveData");
        }
        private void crwReceiveDataResultInvoker(CrwFunction crwFunction)
        {
            CrwReceiveDataFunction FunctionPeer = (CrwReceiveDataFunction)crwFunction;
            CrwReceiveDataResultHandler d = new CrwReceiveDataResultHandler(this.crwReceiveDataResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpResDATA, FunctionPeer._iDataLength });
        }
        
        
        // ****************************************************************************
        //  メソッド：SendDataRR_Click
        //  機能：crwSendDataRR関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void SendDataRR_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            this.sdrrResData.Clear();
            this.sdrrResDataLen.Clear();
            this.sdrrResData.Refresh();
            this.sdrrResDataLen.Refresh();
            // These zero starting values are all replaced by the parses below; any malformed entry
            // throws before the call.
            Int16 iPortNo = 0;             // ポート番号
            Int16 iRetryCount = 0;          // リトライ回数
            Int16 iDSRCheck = 0;          // DSR信号チェック
            UInt32 ltimeout = 0;         // タイムアウト時間
            Int16 iResponseDataLen = 0;     // 受信データ長
            Int16 iSendDataLen = 0;        // 送信データ長
            IntPtr pbpResDATA = ConvertStringToAnsiBSTR("");                      // 可変長サイズのメモリ領域のアドレスの取得
            iPortNo = System.Int16.Parse(this.sdrrPortNo.Text);
            iRetryCount = System.Int16.Parse(this.sdrrRetryCount.Text);
            iDSRCheck = System.Int16.Parse(this.sdrrDSRCheck.Text);
            // UInt32.Parse rejects a negative timeout with an exception, unlike the
            // Int32-then-cast handlers above.
            ltimeout = System.UInt32.Parse(this.sdrrTimeOut.Text);
            string sSendData = this.sdrrSendData.Text;
            iSendDataLen = (Int16)this.sdrrSendData.TextLength;
            CallCrwFunction(new CrwSendDataRRFunction(iPortNo, iRetryCount, ltimeout, iDSRCheck, sSendData, iSendDataLen, ref pbpResDATA, ref iResponseDataLen, crwSendDataRRResultInvoker));  // 非同期と同期処理を分けて実行
        }

        /// <summary>
        /// The tooltip is set even when the call failed; then it takes the box's current text,
        /// which the click handler cleared, so it becomes empty.
        /// </summary>
        private void crwSendDataRRResult(Int16 ret, ref IntPtr bpResDATA, ref Int16 piDataLength)
        {
            if (ret == 0)    // 送信：受信に成功したら
            {
                this.sdrrResData.Text = ConvertAnsiBSTRToString(bpResDATA);  //BSTR型をstringへ型変換
                this.sdrrResDataLen.Text = piDataLength.ToString();
            }
            
            //データ長が長い場合、見づらい
            //ツールチップで見やすくするため
            //日本語は最大だと１６文字しか表示しないので注意
            toolTip1.SetToolTip(this.sdrrResData, this.sdrrResData.Text);
            Marshal.FreeBSTR(bpResDATA);

            // ===== 戻り値とエラー情報等を設定する =====
            RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwSendDataRR");
        }

        private void crwSendDataRRResultInvoker(CrwFunction crwFunction)
        {
            CrwSendDataRRFunction FunctionPeer = (CrwSendDataRRFunction)crwFunction;
            CrwSendDataRRResultHandler d = new CrwSendDataRRResultHandler(this.crwSendDataRRResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpResDATA, FunctionPeer._piDataLength });
        }
        
        
        // ****************************************************************************
        //  メソッド：SendDataBCC_Click
        //  機能：crwSendDataBCC関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void SendDataBCC_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            IntPtr pbpResDATA = ConvertStringToAnsiBSTR("");                      // 可変長サイズのメモリ領域のアドレスの取得
            Int16 iPortNo = 0;          // ポート番号
            Int16 iACKCount = 0;          // 正常受信回数
            Int16 iRetryCount = 0;          // リトライ回数
            Int16 iDSRCheck = 0;          // DSR信号チェック
            UInt32 ltimeout = 0;         // タイムアウト時間
            
            // Every parameter is parsed from the sdbcc controls; ACK count and retry count are
            // Int16, so entries outside -32768..32767 throw OverflowException.
            iPortNo = System.Int16.Parse(this.sdbccPortNo.Text);
            iACKCount = System.Int16.Parse(this.sdbccACKCount.Text);
            iRetryCount = System.Int16.Parse(this.sdbccRetryCount.Text);
            iDSRCheck = System.Int16.Parse(this.sdbccDSRCheck.Text);
            ltimeout = System.UInt32.Parse(this.sdbccTimeOut.Text);
            string sSendData = this.sdbccSendData.Text;
            Int16 iSendDataLen = 0;        // 送信データ長
            iSendDataLen = (Int16)this.sdbccSendData.TextLength;
            CallCrwFunction(new CrwSendDataBCCFunction(iPortNo, iACKCount, iRetryCount, ltimeout, iDSRCheck, sSendData, iSendDataLen, crwSendDataBCCResultInvoker));  // 非同期と同期処理を分けて実行
        }

        /// <summary>
        /// iPortNo is _iPortNo echoed back from the function object and is only used to index
        /// CommEventFlag. The else-if chain runs at most one follow-up, chosen by the first checked
        /// option.
        /// </summary>
        private void crwSendDataBCCResult(Int16 ret, Int16 iPortNo)
        {
            // Parsed before the code is reported, so non-numeric text throws before RetVal and
            // ErrMsg are set, even when no option that pauses is checked.
            int nTime = System.Int32.Parse(this.TxtTimeSendDataBCC.Text);

            // ===== 戻り値とエラー情報等を設定する =====
            RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwSendDataBCC");
            if (OpSendDataBCC1.Checked == true)
            {
                // 指定したミリ秒数、現在のスレッドを中断する
                Thread.Sleep(nTime);
                ReceiveDataBCC_Click(null, null);
            }
            else if (OpSendDataBCC2.Checked == true)
            {
                // 指定したミリ秒数、現在のスレッドを中断する
                Thread.Sleep(nTime);
                ReceiveBinaryData_Click(null, null);
                SSTab1.SelectedTab = tabPage4;
            }
            else if (OpSendDataBCC3.Checked == true)
            {
                // 指定したミリ秒数、現在のスレッドを中断する
                Thread.Sleep(nTime);
                // bccEntry is checked before SetReceiveDataBCCEventProc_Click is called, so that
                // handler sees the entry option already set; the tab switch happens afterwards.
                this.bccEntry.Checked = true;
                SetReceiveDataBCCEventProc_Click(null, null);
                SSTab1.SelectedTab = tabPage5;
            }
            else if (OpSendDataBCC4.Checked == true)
            {
                // Without OpEVT_RXCHAR_Return2 checked the user is warned and taken to tabPage5,
                // with no pause and no call made.
                if (OpEVT_RXCHAR_Return2.Checked == false)
                {
                    MessageBox.Show("事前にコールバック関数を指定して下さい。", "コールバック関数設定警告");
                    SSTab1.SelectedTab = tabPage5;
                }
                else
                {
                    // 指定したミリ秒数、現在のスレッドを中断する
                    Thread.Sleep(nTime);
                    // フラグの初期値が0の時に通過する
                    if (CommEventFlag[iPortNo - 1] == 0)
                    {
                        // Reached only when the port's flag is still 0, either its constructor
                        // value or reset by a successful close; otherwise this option does nothing
                        // beyond the pause.
                        this.cepEntry.Checked = true;       // 受信イベント制御オプションをチェックを付ける
                        SetCommEventProc_Click(null, null); // 受信イベント制御を関数呼び出し
                        SSTab1.SelectedTab = tabPage5;      // 発生設定タブに移動
                    }
                }
            }
        }

        private void crwSendDataBCCResultInvoker(CrwFunction crwFunction)
        {
            CrwSendDataBCCFunction FunctionPeer = (CrwSendDataBCCFunction)crwFunction;
            CrwSendDataBCCResultHandler d = new CrwSendDataBCCResultHandler(this.crwSendDataBCCResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._iPortNo });
        }
        
       // ****************************************************************************
        //  メソッド：ReceiveDataBCC_Click
        //  機能：crwReceiveDataBCC関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void ReceiveDataBCC_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();
            this.rdbccResData.Clear();
            this.rdbccResDataLen.Clear();
            this.rdbccResData.Refresh();
            this.rdbccResDataLen.Refresh();
            IntPtr pbpResDATA = ConvertStringToAnsiBSTR("");                      // 可変長サイズのメモリ領域のアドレスの取得
            Int16 iPortNo = 0;          // ポート番号
            Int16 iACKCount = 0;          // 正常受信回数
            Int16 iDataLen = 0;        // データ長
            UInt32 ltimeout = 0;         // タイムアウト時間
            Int16 iDSRCheck = 0;          // DSR信号チェック
            
            iPortNo = System.Int16.Parse(this.rdbccPortNo.Text);
            // The ACK count for receiving comes from rdbccACKResponse, a different control from
            // the send tab's sdbccACKCount.
            iACKCount = System.Int16.Parse(this.rdbccACKResponse.Text);
            ltimeout = System.UInt32.Parse(this.rdbccTimeOut.Text);
            iDSRCheck = System.Int16.Parse(this.rdbccDSRCheck.Text);
           
           CallCrwFunction(new CrwReceiveDataBCCFunction(iPortNo, iACKCount, ltimeout, iDSRCheck, ref pbpResDATA, ref iDataLen, crwReceiveDataBCCResultInvoker));  // 非同期と同期処理を分けて実行
        }
        /// <summary>
        /// Data and length are shown only when ret is 0; the buffer is freed in every case, after
        /// conversion.
        /// </summary>
        private void crwReceiveDataBCCResult(Int16 ret, ref IntPtr bpResDATA, ref Int16 piDataLength)
        {
            if (ret == 0)    // 受信に成功したら
            {
            
               this.rdbccResData.Text = ConvertAnsiBSTRToString(bpResDATA);  //BSTR型をstringへ型変換
               this.rdbccResDataLen.Text = piDataLength.ToString();

                //データ長が長い場合、見づらい
                //ツールチップで見やすくするため
                //日本語は最大だと１６文字しか表示しないので注意
               toolTip1.SetToolTip(this.rdbccResData, this.rdbccResData.Text);
            }
            Marshal.FreeBSTR(bpResDATA);

            // ===== 戻り値とエラー情報等を設定する =====
            RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwReceiveDataBCC");
        }

        private void crwReceiveDataBCCResultInvoker(CrwFunction crwFunction)
        {
            CrwReceiveDataBCCFunction FunctionPeer = (CrwReceiveDataBCCFunction)crwFunction;
            CrwReceiveDataBCCResultHandler d = new CrwReceiveDataBCCResultHandler(this.crwReceiveDataBCCResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret, FunctionPeer._bpResDATA, FunctionPeer._piDataLength });
        }

        
        // ****************************************************************************
        //  メソッド：ComRXBufferClear_Click
        //  機能：crwComRXBufferClear関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private void ComRXBufferClear_Click(object sender, System.EventArgs e)
        {
            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();

            // Only a port number is needed and only a code comes back, so this path has no
            // buffers.
            Int16 iPortNo = System.Int16.Parse(this.crxbcPortNo.Text);    // ポート番号
            CallCrwFunction(new CrwComRXBufferClearFunction(iPortNo, crwComRXBufferClearResultInvoker));  // 非同期と同期処理を分けて実行
        }
        private void crwComRXBufferClearResult(Int16 ret)
        {
            // ===== 戻り値とエラー情報等を設定する =====
            RetVal.Text = ret.ToString();
            ErrMsg((uint)ret, "crwComRXBufferClear");
        }
        private void crwComRXBufferClearResultInvoker(CrwFunction crwFunction)
        {
            CrwComRXBufferClearFunction FunctionPeer = (CrwComRXBufferClearFunction)crwFunction;
            CrwComRXBufferClearResultHandler d = new CrwComRXBufferClearResultHandler(this.crwComRXBufferClearResult);
            this.BeginInvoke(d, new object[] { FunctionPeer._ret });
        }
        

        // ****************************************************************************
        //  メソッド：SendBinaryDataQR_Click
        //  機能：crwSendBinaryDataQR関数
        //  引数： Object   sender: このイベントの発生源を含むオブジェクト
	//         System.EventArgs = この発生源: 表示するオブジェクト
        //  復帰値：なし
        //  作成日：(2012/01/06)
        // ****************************************************************************
        private unsafe void SendBinaryDataQR_Click(object sender, System.EventArgs e)
        {
            // This buffer is on this method's stack, so it lasts only until the method returns.
            // Each pair of hex characters fills one byte; it holds the longest text the box takes
            // and any Int16 length.
            byte* pbSendData = stackalloc byte[0x7FFF];       //バッファ(出力用)

            // ===== 戻り値とエラー情報等をクリアする   =====
            RefreshMsg();

            Int16 iPortNo = System.Int16.Parse(this.sbdqPortNo.Text);   // ポート番号
            UInt32 lTimeOut = (UInt32)System.Int32.Parse(this.sbdqTimeOut.Text);  // タイムアウト時間
            Int16 iCTSCheck = System.Int16.Parse(this.sbdqCTSCheck.Text);     // CTS信号チェック
            Int16 iDSRCheck = System.Int16.Parse(this.sbdqDSRCheck.Text);     // DSR信号チェック
            // The length passed is the number typed in sbdqSendDataLen and is not derived from the
            // hex text: 0A1B decodes into two bytes whatever the length box holds.
            Int16 iSendDataLen = System.Int16.Parse(this.sbdqSendDataLen.Text);   // 送信データ長

            //  TextLengthの長さが0でなければ
            if (this.sbdqSendData.TextLength != 0)
            {
                // iLoop counts the bytes written so far and is the next free index in pbSendData.
                int iLoop = 0;
                string strTmpVal;
                // i starts at 1 and steps by 2 while below TextLength: for 0A1B (length 4) the
                // passes are i = 1 and 3, giving two bytes; with an odd length such as 5 the
                // passes are still 1 and 3, so the last character gets no pass.
                for (int i = 1; i < this.sbdqSendData.TextLength; i = i + 2)    // 2文字ずつ分割するため＋２とする
                {
                    // Mid takes two characters at position i as Mid counts positions;
                    // Convert.ToInt32 with base 16 accepts upper- and lower-case hex digits and
                    // throws FormatException on any other character, such as in 0G.
                    strTmpVal = Mid(this.sbdqSendData.Text, i, 2); //2文字ずつ抽出する
                    // 16進から10進に型変換
                    pbSendData[iLoop] = (byte)System.Convert.ToInt32(strTmpVal, 16);
                    iLoop++;
                }
            }
            CallCrwFunction(new CrwSendBinaryDataQRFunction(iPortNo, lTimeOut, iDSRCheck, iCTSCheck, pbSendData, iSendDataLen, crwSendBinaryDataQRResultInvoker));  // 非同期と同期処理を分けて実行
        }
    }
}
