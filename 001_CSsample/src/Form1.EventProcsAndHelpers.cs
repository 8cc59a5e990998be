/*
 * Event handlers and helpers for a form that drives the crw functions of a serial-port library.
 * Click handlers read parameters from text boxes, wrap them in CrwFunction objects and pass them
 * to CallCrwFunction, which runs each one on the window's thread or on one of three Worker objects
 * chosen by radio buttons. When a function finishes, its ...ResultInvoker posts the matching
 * ...Result method to the window's thread with BeginInvoke, where the return code is shown through
 * ErrMsg and result boxes are filled. Callback registration builds event masks from check boxes
 * and keeps the delegates in fields. CommEventFlag tracks per port whether a comm-event callback
 * is registered, and only a successful registration result updates it.
 */
using System;
using System.IO;
using System.Drawing;
using System.Windows.Forms;
using System.Threading;
using System.Runtime.InteropServices;
using WindowsFormsApplication1;

namespace CS_sample
{
	/// <summary>
	/// Form1 の概要の説明です。
	/// </summary>
	public partial class Form1 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Runs on the window's thread because crwSendBinaryDataQRResultInvoker reaches it through
		/// BeginInvoke, so the Sleep below holds the window for SendWait milliseconds. Option 1
		/// then reads the reply directly. Option 2 instead arms the comm-event path so the reply is
		/// read when data arrives.
		/// </summary>
		private void crwSendBinaryDataQRResult(short ret, short iPortNo){
			int SendWait;
			// Int32.Parse throws FormatException if the wait box is not a number, before the
			// return code is shown.
			SendWait = int.Parse(TxtTimeSendBinaryDataQR.Text);

			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwSendBinaryDataQR");
										
			if(OpSendBinaryDataQR1.Checked == true){
				// 待ち時間を設ける
				System.Threading.Thread.Sleep(SendWait);
				
				ReceiveBinaryData_Click(null,null);
			}
			else if(OpSendBinaryDataQR2.Checked == true){
				// 待ち時間を設ける
				System.Threading.Thread.Sleep(SendWait);
				
				// 通信イベントで値を取得
				OpEVT_RXCHAR_Return3.Checked = true;
				// Registers the comm-event callback only when this port has none yet, so
				// SetCommEventProc_Click does not reach its "already registered" warning. Ports
				// are 1-based, so port 1 uses element 0.
				if(CommEventFlag[iPortNo-1] == 0){
					cepEntry.Checked = true;
					this.SetCommEventProc_Click(null,null);
				}
				SSTab1.SelectedTab = tabPage5;
			}
		}
		/// <summary>
		/// Called when the function finishes, possibly on a worker thread. BeginInvoke moves the
		/// result onto the window's thread. The args array must match crwSendBinaryDataQRResult's
		/// parameter order: return code, then port.
		/// </summary>
		private void crwSendBinaryDataQRResultInvoker(CrwFunction crwFunction){
			CrwSendBinaryDataQRFunction f = (CrwSendBinaryDataQRFunction)crwFunction; 
			CrwSendBinaryDataQRResultHandler method = new CrwSendBinaryDataQRResultHandler(crwSendBinaryDataQRResult); 
			object[] args = new object[] {f._ret, f._iPortNo};
			this.BeginInvoke(method, args); 
		}
	
		/// <summary>
		/// バイナリデータの取得処理
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private unsafe void ReceiveBinaryData_Click(object sender, System.EventArgs e) {
			short	iPortNo; 
			uint	lTimeOut;
			short	iDSRCheck; 
			short	iLengthRequired;
			short	iLengthRequiredAccepted = 0;
			// A 1024-byte buffer that the receive function writes into. iLengthRequired is the
			// length requested from it.
			byte *			lpData = stackalloc byte[1024]; 
			// Clears the previous return code and reply first, so an old result is never shown
			// next to a new call.
			RefreshMsg();
			rbdResData.Clear();
			rbdResData.Refresh();
			rbdDataLenRes.Clear();
			rbdDataLenRes.Refresh();

			// Each Parse throws FormatException on non-numeric text, and no call is made in that
			// case.
			iPortNo = Int16.Parse(rbdPortNo.Text);
			lTimeOut = (uint)Int32.Parse(rbdTimeOut.Text);
			iDSRCheck = Int16.Parse(rbdDSRCheck.Text);
			iLengthRequired = Int16.Parse(rbdResDataLen.Text);
			
			CallCrwFunction(new CrwReceiveBinaryDataFunction(iPortNo, lTimeOut, iDSRCheck, lpData, iLengthRequired, ref iLengthRequiredAccepted, new CrwFunction.CrwFunctionResultHandler(crwReceiveBinaryDataResultInvoker)));
		}

		private void crwReceiveBinaryDataResult(short ret, byte[] lpData, ref short piDataLength){
			string sMsg="";
			// Appends two hex characters per received byte, for example bytes 0x02 0x3A give
			// "023A". Only piDataLength bytes are read, however large the array is.
			for(int i=0;i < piDataLength;i++){
				BinToStr(lpData[i],ref sMsg);
				rbdResData.Text += sMsg;
			}
			// The tool tip carries the full hex text, which may be too long for the box.
			toolTip1.SetToolTip(rbdResData,rbdResData.Text);

			rbdDataLenRes.Text = piDataLength.ToString();
			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwReceiveBinaryData");
										
		}
		/// <summary>
		/// Posts the return code, buffer and reported length to the window's thread in the order
		/// crwReceiveBinaryDataResult declares them.
		/// </summary>
		private void crwReceiveBinaryDataResultInvoker(CrwFunction crwFunction){
			CrwReceiveBinaryDataFunction f = (CrwReceiveBinaryDataFunction)crwFunction; 
			CrwReceiveBinaryDataResultHandler method = new CrwReceiveBinaryDataResultHandler(crwReceiveBinaryDataResult); 
			object[] args = new object[] {f._ret,f._lpData,f._piDataLength};
			this.BeginInvoke(method, args); 
		}



		/// <summary>
		/// 通信イベントの設定処理
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void SetResponseEventProc_Click(object sender, System.EventArgs e) {
			short	iPortNo; 
			short   iRecMode;
			uint	lTimeOut;
			int		lCallBackData;
			uint	lEvent = 0;
			RefreshMsg();

			iPortNo = Int16.Parse(repPortNo.Text);
			iRecMode = Int16.Parse(repRecMode.Text);
			lTimeOut = (uint)Int32.Parse(repTimeOut.Text);
			// The callback data value is always 0 here.
			lCallBackData = 0;
			
			// Each option adds a distinct power of two, so the sum equals a bitwise OR. For
			// example, repCheck and repCheck3 give 1 + 4 = 5. "All" sums every bit the individual
			// boxes offer, 16143.
			if(repCheckAll.Checked == true){
				lEvent = 1 + 2 + 4 + 256 + 512 + 1024 + 2048 + 4096 + 8192 + 8;
			}else{
				if (repCheck.Checked == true){
					lEvent = lEvent + 1;
				}
				if (repCheck2.Checked == true){
					lEvent = lEvent + 2;
				}
				if (repCheck3.Checked == true){
					lEvent = lEvent + 4;
				}
				if (repCheck4.Checked == true){
					lEvent = lEvent + 256;
				}
				if (repCheck5.Checked == true){
					lEvent = lEvent + 512;
				}
				if (repCheck6.Checked == true){
					lEvent = lEvent + 1024;
				}
				if (repCheck7.Checked == true){
					lEvent = lEvent + 2048;
				}
				if (repCheck8.Checked == true){
					lEvent = lEvent + 4096;
				}
				if (repCheck9.Checked == true){
					lEvent = lEvent + 8192;
				}
				if (repCheck10.Checked == true){
					lEvent = lEvent + 8;
				}

			}

			// Kept in a field so the delegate stays reachable after this handler returns, for as
			// long as the registration can still call it; one delegate serves every port.
			myCallBack = myCallBack ?? new CallBack(crwResponseEventProc);
			// The same lEvent mask is sent either way. Only the callback argument differs: the
			// stored delegate, or null when repEntry is unchecked.
			if(repEntry.Checked == true){
				CallCrwFunction(new CrwSetResponseEventProcFunction(iPortNo, iRecMode, lTimeOut,  myCallBack , lCallBackData , lEvent,  new CrwFunction.CrwFunctionResultHandler(crwSetResponseEventProcResultInvoker)));
			}else{
				CallCrwFunction(new CrwSetResponseEventProcFunction(iPortNo, iRecMode, lTimeOut,  null , lCallBackData , lEvent, new CrwFunction.CrwFunctionResultHandler(crwSetResponseEventProcResultInvoker)));
			}
		}

		private void crwSetResponseEventProcResult(short ret){
			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwSetResponseEventProc");
		}
		/// <summary>
		/// Only the return code is carried back to the window's thread for this function.
		/// </summary>
		private void crwSetResponseEventProcResultInvoker(CrwFunction crwFunction){
			CrwSetResponseEventProcFunction f = (CrwSetResponseEventProcFunction)crwFunction; 
			CrwSetResponseEventProcResultHandler method = new CrwSetResponseEventProcResultHandler(crwSetResponseEventProcResult); 
			object[] args = new object[] {f._ret};
			this.BeginInvoke(method, args); 
		}

		/// <summary>
		/// Static and touches no controls. It only builds a text from the arguments and shows it in
		/// a message box on whatever thread the library calls it from, then returns 0.
		/// </summary>
		public static int crwResponseEventProc(short iPortNo, int lEvent, [ MarshalAs(UnmanagedType.BStr) ]string lpData, short iDataLength, int pParam ){
			string Msg;

			Msg = "iPortNo = " + iPortNo.ToString() + " lEvent = " + lEvent.ToString() + " lpData = " + lpData + " iDataLength = " + iDataLength.ToString() ;
			MessageBox.Show(Msg,"CallBack結果");
			return 0;
		}

		/// <summary>
		/// 通信イベントの設定処理
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void SetReceiveDataBCCEventProc_Click(object sender, System.EventArgs e) {
			short	iPortNo; 
			short   iAckResult;
			uint	lTimeOut;
			int		lCallBackData;
			uint	lEvent = 0;
			RefreshMsg();

			iPortNo = Int16.Parse(bccPortNo.Text);
			iAckResult = Int16.Parse(bccACKRes.Text);
			lTimeOut = (uint)Int32.Parse(bccTimeOut.Text);
			// The callback data value is always 0 here.
			lCallBackData = 0;

			// 0xFFFFFFFF sets all 32 bits, more than the eight individual boxes can add.
			// Otherwise, for example, bccChk_0 and bccChk_7 give 1 + 8 = 9.
			if(bccChkAll.Checked == true){
				lEvent = 0xffFFffFF; // -1
			}else{
				if (bccChk_0.Checked == true){
					lEvent = lEvent + 1;
				}
				if (bccChk_1.Checked == true){
					lEvent = lEvent + 256;
				}
				if (bccChk_2.Checked == true){
					lEvent = lEvent + 512;
				}
				if (bccChk_3.Checked == true){
					lEvent = lEvent + 1024;
				}
				if (bccChk_4.Checked == true){
					lEvent = lEvent + 2048;
				}
				if (bccChk_5.Checked == true){
					lEvent = lEvent + 4096;
				}
				if (bccChk_6.Checked == true){
					lEvent = lEvent + 8192;
				}
				if (bccChk_7.Checked == true){
					lEvent = lEvent + 8;
				}
			}

			// Created on first use and reused, so every port registers the same delegate. The
			// field also keeps it reachable after this handler returns.
			myCallBack2 = myCallBack2 ?? new CallBack(crwReceiveDataBCCEventProc);
			if(bccEntry.Checked == true){
				CallCrwFunction(new CrwSetReceiveDataBCCEventProcFunction(iPortNo, iAckResult, lTimeOut,  myCallBack2 , lCallBackData , lEvent, new CrwFunction.CrwFunctionResultHandler(crwSetReceiveDataBCCEventProcResultInvoker)));
			}else{
				CallCrwFunction(new CrwSetReceiveDataBCCEventProcFunction(iPortNo, iAckResult, lTimeOut,  null , lCallBackData , lEvent, new CrwFunction.CrwFunctionResultHandler(crwSetReceiveDataBCCEventProcResultInvoker)));
			}

		}

		private void crwSetReceiveDataBCCEventProcResult(short ret){
			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwSetReceiveDataBCCEvent");
		}
		/// <summary>
		/// Carries only the return code back to the window's thread.
		/// </summary>
		private void crwSetReceiveDataBCCEventProcResultInvoker(CrwFunction crwFunction){
			CrwSetReceiveDataBCCEventProcFunction f = (CrwSetReceiveDataBCCEventProcFunction)crwFunction; 
			CrwSetReceiveDataBCCEventProcResultHandler method = new CrwSetReceiveDataBCCEventProcResultHandler(crwSetReceiveDataBCCEventProcResult); 
			object[] args = new object[] {f._ret};
			this.BeginInvoke(method, args); 
		}

		/// <summary>
		/// Like crwResponseEventProc: static, shows the event details in a message box, and always
		/// returns 0.
		/// </summary>
		public static int crwReceiveDataBCCEventProc(short iPortNo, int lEvent, [ MarshalAs(UnmanagedType.BStr) ]string bstrData, short iDataLength, int pParam ){
			string Msg;

			Msg = "iPortNo = " + iPortNo.ToString() + " lEvent = " + lEvent.ToString() + " bstrData = " + bstrData + " iDataLength = " + iDataLength.ToString() ;
			MessageBox.Show(Msg,"CallBack結果");
			return 0;
		}


		/// <summary>
		/// 通信イベントの設定処理
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void SetCommEventProc_Click(object sender, System.EventArgs e) {
			short	iPortNo; 
			int		lCallBackData;
			uint	lEvent = 0;
			RefreshMsg();

			// Port numbers start at 1. Port 0 would index CommEventFlag at -1 and throw
			// IndexOutOfRangeException.
			iPortNo = Int16.Parse(cepPortNo.Text);
			lCallBackData = 0;

			// Refuses to register twice for a port already marked in CommEventFlag. Unregistering
			// (cepEntry unchecked) is always allowed.
			if((CommEventFlag[iPortNo-1] == 1) && (cepEntry.Checked == true)){
				MessageBox.Show("指定のポートは既に登録されています。","コールバック関数設定警告",MessageBoxButtons.OK);
				return;
			}

			if(cepCheckAll.Checked == true){
				// The first seven boxes contribute 1 + 4 + 256 + 512 + 1024 + 4096 + 8192 = 14085.
				// The three EVT_CRW_ constants are added on top.
				lEvent = lEvent + 1 + 4 + 256 + 512 + 1024 + 4096 + 8192 + EVT_CRW_RLSD + EVT_CRW_BREAK + EVT_CRW_RING;

			}else{
				if (cepCheck.Checked == true){
					lEvent = lEvent + 1;
				}
				if (cepCheck2.Checked == true){
					lEvent = lEvent + 4;
				}
				if (cepCheck3.Checked == true){
					lEvent = lEvent + 256;
				}
				if (cepCheck4.Checked == true){
					lEvent = lEvent + 512;
				}
				if (cepCheck5.Checked == true){
					lEvent = lEvent + 1024;
				}
				if (cepCheck6.Checked == true){
					lEvent = lEvent + 4096;
				}
				if (cepCheck7.Checked == true){
					lEvent = lEvent + 8192;
				}
				if (cepCheck8.Checked == true){
					lEvent = lEvent + EVT_CRW_RLSD;
				}
				if (cepCheck9.Checked == true){
					lEvent = lEvent + EVT_CRW_BREAK;
				}
				if (cepCheck10.Checked == true){
					lEvent = lEvent + EVT_CRW_RING;
				}
			}

			// Lazily created once and shared by all ports. Holding it in a field keeps the
			// delegate alive while the library may still call it.
			myCallBack3 = myCallBack3 ?? new CallBack3(crwCallBackCommEventProc);
			if(cepEntry.Checked == true){
				CallCrwFunction(new CrwSetCommEventProcFunction(iPortNo,  myCallBack3 ,lCallBackData, lEvent, new CrwFunction.CrwFunctionResultHandler(crwSetCommEventProcResultInvoker)));
			}else{
				CallCrwFunction(new CrwSetCommEventProcFunction(iPortNo,  null ,lCallBackData, lEvent, new CrwFunction.CrwFunctionResultHandler(crwSetCommEventProcResultInvoker)));
			}
		}

		/// <summary>
		/// CommEventFlag changes only when ret is 0. A failed call leaves the port's previous
		/// registration state as it was. A non-null callback marks the port registered, and null
		/// clears it.
		/// </summary>
		private void crwSetCommEventProcResult(short ret, short iPortNo, CallBack3 pCommEventProc){
			if(ret == 0){
				if(pCommEventProc != null){
					CommEventFlag[iPortNo-1] = 1;
				}else{
					CommEventFlag[iPortNo-1] = 0;
				}
			}
			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwSetCommEventProc");
		}
		/// <summary>
		/// Passes the port and callback along with the return code, because
		/// crwSetCommEventProcResult needs both to update CommEventFlag.
		/// </summary>
		private void crwSetCommEventProcResultInvoker(CrwFunction crwFunction){
			CrwSetCommEventProcFunction f = (CrwSetCommEventProcFunction)crwFunction; 
			CrwSetCommEventProcResultHandler method = new CrwSetCommEventProcResultHandler(crwSetCommEventProcResult); 
			object[] args = new object[] {f._ret,f._iPortNo,f._pCommEventProc}; 
			this.BeginInvoke(method, args); 
		}

		/// <summary>
		/// This is an instance method that touches controls and calls click handlers directly.
		/// Which option is checked decides whether an EVT_CRW_RXCHAR is only reported or starts the
		/// matching receive and switches tabs; other events are reported.
		/// </summary>
		private int crwCallBackCommEventProc(short iPortNo, int lBufferLength, int lEvent, int pParam ){
			// The library raises this on its own thread; the controls are handled on the window's thread.
			if (InvokeRequired){
				// The posted call returns its value to nobody. The library receives 0 immediately
				// and the work happens later on the window's thread.
				BeginInvoke(new CallBack3(crwCallBackCommEventProc), iPortNo, lBufferLength, lEvent, pParam);
				return 0;
			}
			string Msg;

			// Any event other than 1 is always just reported. Event 1 triggers a receive only when
			// one of the three action options is checked, and does nothing if none is.
			if (OpEVT_RXCHAR_Return.Checked == true || lEvent != 1){
				// 戻り処理を表示
				Msg = "iPortNo = " + iPortNo.ToString() + " lEvent = " + lEvent.ToString() + " iDataLength = " + lBufferLength.ToString();
				MessageBox.Show(Msg,"CallBack結果");
			}else if (OpEVT_RXCHAR_Return1.Checked == true){
				// Calls the click handler directly with null arguments, which the receive handlers
				// ignore, then shows that receive's tab.
				ReceiveData_Click(null,null);
				SSTab1.SelectedTab=tabPage2;
			}else if (OpEVT_RXCHAR_Return2.Checked == true){
				ReceiveDataBCC_Click(null,null);
				SSTab1.SelectedTab=tabPage3;
			}else if (OpEVT_RXCHAR_Return3.Checked == true){
				ReceiveBinaryData_Click(null,null);
				SSTab1.SelectedTab=tabPage4;
			}
			return 0;
		}

		private void PIDataSend_Click(object sender, System.EventArgs e) {
			RefreshMsg();
			pidsCOMSTS.Clear();
			pidsCOMSTS.Refresh();
			pidsERRSEN.Clear();
			pidsERRSEN.Refresh();

			short iPortNo = Int16.Parse(pidsPortNo.Text);
			short	iRetry = Int16.Parse(pidsRetryCount.Text);
			short	iDSRCheck = Int16.Parse(pidsDSRCheck.Text);
			short	iCTS = Int16.Parse(pidsCTSCheck.Text);
			short	iX = Int16.Parse(pidsWidth.Text); //X
			short	iY = Int16.Parse(pidsHeith.Text);
			short	iStartX = Int16.Parse(pidsStartX.Text);
			short	iStartY = Int16.Parse(pidsStartY.Text);
			uint	lTimeOut = (uint)Int32.Parse(pidsTimeOut.Text);
			// Every parsed value is passed to the library call unchanged. Non-numeric text throws
			// FormatException before any call is made.
			uint	lInputLen = (uint)Int32.Parse(pidsComBufferSize.Text);
			string strPathFileName = pidsstrPathFileName.Text;
			// ポインタ変数
			IntPtr			COMSTSPtr = ConvertStringToAnsiBSTR(""); // 転送時リターンメッセージを格納する変数
			IntPtr 			ERRSENPtr =ConvertStringToAnsiBSTR(""); // エラーセンス（エラーインフォメーション）を格納する変数
			
			CallCrwFunction(new CrwPIDataSendFunction(iPortNo ,iRetry ,iDSRCheck ,iCTS ,iX ,iY  ,iStartX  ,iStartY ,lTimeOut  ,lInputLen  ,strPathFileName,ref COMSTSPtr,ref ERRSENPtr, new CrwFunction.CrwFunctionResultHandler(crwPIDataSendResultInvoker)));
		}

		/// <summary>
		/// Reads the two BSTRs into text only on success, but frees both on every path. Strings
		/// must be copied before FreeBSTR, because the memory is invalid afterwards.
		/// </summary>
		private void crwPIDataSendResult(short ret, ref IntPtr bpCOMSTS,ref IntPtr bpERRSEN){
			// 内容を画面へ転送する
			if(ret == 0){
				pidsCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);// 転送時リターンメッセージ
				pidsERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);// エラーセンス（エラーインフォメーション）
			}

			System.Runtime.InteropServices.Marshal.FreeBSTR(bpCOMSTS);
			System.Runtime.InteropServices.Marshal.FreeBSTR(bpERRSEN);

			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwPIDataSend");
		}
		/// <summary>
		/// The function object's current pointer values are forwarded, so the BSTRs freed are the
		/// ones the call left in place.
		/// </summary>
		private void crwPIDataSendResultInvoker(CrwFunction crwFunction){
			CrwPIDataSendFunction f = (CrwPIDataSendFunction)crwFunction; 
			CrwPIDataSendResultHandler method = new CrwPIDataSendResultHandler(crwPIDataSendResult); 
			object[] args = new object[] {f._ret, f._bpCOMSTS, f._bpERRSEN};
			this.BeginInvoke(method, args); 
		}
		
		/// <summary>
		/// Same flow as PIDataSend_Click, but without a start X value.
		/// </summary>
		private void IBBinarySend_Click(object sender, System.EventArgs e) {
			RefreshMsg();
			ibbsCOMSTS.Clear();
			ibbsCOMSTS.Refresh();
			ibbsERRSEN.Clear();
			ibbsERRSEN.Refresh();

			short iPortNo = Int16.Parse(ibbsPortNo.Text);
			short	iRetry = Int16.Parse(ibbsRetryCount.Text);
			short	iDSRCheck = Int16.Parse(ibbsDSRCheck.Text);
			short	iCTS = Int16.Parse(ibbsCTSCheck.Text);
			short	iX = Int16.Parse(ibbsWidth.Text);
			short	iY = Int16.Parse(ibbsHeith.Text);
			short	iStartY = Int16.Parse(ibbsStartY.Text);
			uint	lTimeOut = (uint)Int32.Parse(ibbsTimeOut.Text);
			uint	lInputLen = (uint)Int32.Parse(ibbsComBufferSize.Text);
			string strPathFileName = ibbsstrPathFileName.Text;
			// ポインタ変数
			IntPtr COMSTSPtr= 	ConvertStringToAnsiBSTR(""); // 転送時リターンメッセージを格納する変数
			IntPtr ERRSENPtr =ConvertStringToAnsiBSTR(""); // エラーセンス（エラーインフォメーション）を格納する変数

			CallCrwFunction(new CrwIBBinarySendFunction(iPortNo ,iRetry ,iDSRCheck ,iCTS ,iX ,iY  ,iStartY  ,lTimeOut  ,lInputLen  ,strPathFileName,ref COMSTSPtr,ref ERRSENPtr, new CrwFunction.CrwFunctionResultHandler(crwIBBinarySendResultInvoker)));
		}

		private void crwIBBinarySendResult(short ret, ref IntPtr bpCOMSTS,ref IntPtr bpERRSEN){
			// 内容を画面へ転送する
			if((ret == 0)  || (ret == 1)){
				ibbsCOMSTS.Text = ConvertAnsiBSTRToString(bpCOMSTS);// 転送時リターンメッセージ
				ibbsERRSEN.Text = ConvertAnsiBSTRToString(bpERRSEN);// エラーセンス（エラーインフォメーション）
			}

			//メモリ開放
			System.Runtime.InteropServices.Marshal.FreeBSTR(bpCOMSTS);
			System.Runtime.InteropServices.Marshal.FreeBSTR(bpERRSEN);
			RetVal.Text=ret.ToString();
			ErrMsg((uint)ret,   "crwIBBinarySend");
		}
		/// <summary>
		/// Forwards the return code and both BSTR pointers, which crwIBBinarySendResult then frees.
		/// </summary>
		private void crwIBBinarySendResultInvoker(CrwFunction crwFunction){
			CrwIBBinarySendFunction f = (CrwIBBinarySendFunction)crwFunction; 
			CrwIBBinarySendResultHandler method = new CrwIBBinarySendResultHandler(crwIBBinarySendResult); 
			object[] args = new object[] {f._ret,f._bpCOMSTS,f._bpERRSEN};
			this.BeginInvoke(method, args); 
		}

		/// <summary>
		/// 1-based substring. For example, Mid("ABCDE", 2, 3) gives "BCD" and Mid("ABC", 2, 5)
		/// gives "BC". A start past the end gives "".
		/// </summary>
		private static string Mid(string stTarget, int iStart, int iLength)
		{
			if (iStart <=  stTarget.Length){
				if ((iStart + iLength - 1) <=  stTarget.Length){
					return stTarget.Substring (iStart-1, iLength);
				}else{
					return stTarget.Substring(iStart-1);
				}
			}else{
				return string.Empty;
			}
		}
		/// <summary>
		/// Stops the three workers first. Application.Exit then lets Application.Run return.
		/// </summary>
		private void Form1_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e){
			// マルチスレッドクラス終了
			myWorker1.TerminateThread();
			// All three workers are stopped before Application.Exit.
			myWorker2.TerminateThread();
			myWorker3.TerminateThread();
			// アプリケーションそのものを終了させる
			Application.Exit();
		}

		/// <summary>
		///値をBinaryへ変更する。StrToBin()
		/// </summary>
		/// <param name="strFrm">入力文字列</param>
		/// <param name="byFor">出力Binary定義</param>
		public static void StrToBin(string strFrm,byte[] byFor){
			byte 	byFir;		//上位4bit作業用
			byte 	bySnd;		//下位4bit作業用
			byte 	byTmp;		//8bitBinary作業用
			int 	iStrPos=0;	//文字インデックス用
			int 	iBinPos=0;	//Bin定義インデックス用

			// Two characters make one byte, so strFrm should have an even length and byFor at
			// least half as many elements. For example, "3A" stores 0x3A. Only '0'-'9' and 'A'-'F'
			// are recognized; any other character contributes 0 to its half.
			for(iStrPos=0;iStrPos < strFrm.Length;iStrPos+=2){
				byFir = Convert.ToByte(strFrm[iStrPos]); //上位4bit取得
				bySnd = Convert.ToByte(strFrm[iStrPos+1]); //下位4bit取得
				byTmp = 0;
				if((0x30 <= byFir) && (byFir <= 0x39)){
					byTmp = (byte)( (byFir-0x30) << 4); //上位4bit格納
				}else if((0x41 <= byFir) && (byFir <= 0x46)){
					byTmp = (byte)( (byFir-0x41+10) << 4); //上位4bit格納
				}
				if((0x30 <= bySnd) && (bySnd <= 0x39)){
					byTmp +=(byte)( (bySnd-0x30)); //下位4bit格納
				}else if((0x41 <= bySnd) && (bySnd <= 0x46)){
					byTmp +=(byte)(  (bySnd-0x41+10)); //下位4bit格納
				}
				byFor[iBinPos] = byTmp; //bin定義配列に格納
				iBinPos+=1;
			}
		}
	
		/// <summary>
		///値をStringへ変更する。BinToStr()
		/// </summary>
		/// <param name="byFrm">入力Binary定義</param>
		/// <param name="strFor">出力文字列</param>
		public static void BinToStr(byte byFrm,ref string strFor){
			// strFor is reset first, so callers such as crwReceiveBinaryDataResult get only this
			// byte's two characters each time.
			strFor="";
			byte byFir;	//作業用上位4bit
			byte bySnd;	//作業用下位4bit
			System.Text.Encoding enc = System.Text.Encoding.GetEncoding("Shift_JIS");
			byte[] byTmp = new byte[1];

			// Splits the byte into two values from 0 to 15, so one branch of each pair always
			// matches. For example, 0x0F gives "0" then "F".
			byFir = (byte)((byFrm & 0xf0) >> 4); //上位4bit取得
			bySnd = (byte)(byFrm & 0x0f);     //下位4bit取得

			if((0x00 <= byFir) && (byFir <= 0x09) ){
				byTmp[0] = (byte)(byFir + 0x30);
				strFor += enc.GetString(byTmp);

			}else if((0x0a <= byFir) && (byFir <= 0x0f) ){
				byTmp[0]  = (byte)(byFir - 0x0a + 0x41);
				strFor += enc.GetString(byTmp);
			}
			if((0x00 <= bySnd) && (bySnd <= 0x09) ){
				byTmp[0]  = (byte)(bySnd + 0x30);
				strFor += enc.GetString(byTmp);
			}else if((0x0a  <= bySnd) && (bySnd <= 0x0f) ){
				byTmp[0]  = (byte)(bySnd- 0x0a + 0x41);
				strFor += enc.GetString(byTmp);
			}
		}

		private static IntPtr ConvertStringToAnsiBSTR(string sz) {
			// Allocates a BSTR holding the ANSI bytes of sz, sized by lstrlenA. For "" this is a
			// zero-length BSTR. The caller must release it with Marshal.FreeBSTR.
			return SysAllocStringByteLen(sz, lstrlenA(sz));
		}
		private static string ConvertAnsiBSTRToString(IntPtr bstr) {
			// Reads exactly SysStringByteLen bytes as ANSI text, so the result follows the stored
			// byte length, not the first null byte.
			return Marshal.PtrToStringAnsi(bstr, SysStringByteLen(bstr));
		}
		/// <summary>
		/// Refresh repaints at once. When a function runs synchronously on the window's thread, the
		/// cleared boxes would otherwise not appear until it returns.
		/// </summary>
		private void RefreshMsg(){
			RetVal.Clear();
			RetVal.BackColor = System.Drawing.Color.White;
			RetVal.Refresh();
			RetMsg.Clear();
			RetMsg.BackColor = System.Drawing.Color.White;
			RetMsg.Refresh();
		}
		/// <summary>
		/// Shows the function name in label126. Code 0 turns both boxes green; every other code
		/// turns them red, with the text looked up here or "OTHER ERR".
		/// </summary>
		private void ErrMsg(uint err,string ms) {
			label126.Text = ms;
			switch(err){
				case 0:
					RetVal.BackColor = System.Drawing.Color.Green;
					RetMsg.BackColor = System.Drawing.Color.Green;
					RetMsg.Text = "OK/ACK/RESPONSE";
					break;
				case 1:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "FAILURE/NAK/READY";
					break;
				case 2:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "BUSY";
					break;
					
				case 100:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "PARAM ERR";
					break;
				case 101:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "PORT ERR";
					break;
				case 110:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "RES TIMEOUT";
					break;
				case 111:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "CTS TIMEOUT";
					break;
				case 112:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "DSR ERR";
					break;
				case 120:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "BCC ERR";
					break;
				case 200:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "COMM WRITE ERR";
					break;
				case 201:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "COMM READ ERR";
					break;
				case 140:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "非同期処理実行中！";
					break;
				default:
					RetVal.BackColor = System.Drawing.Color.Red;
					RetMsg.BackColor = System.Drawing.Color.Red;
					RetMsg.Text = "OTHER ERR";
					break;
			}
		}

		private void cepCheckAll_CheckedChanged(object sender, System.EventArgs e)
		{
			// With "all" checked the mask ignores the individual boxes, so they are disabled to
			// match.
			if (cepCheckAll.Checked == true){
				cepCheck.Enabled =false;
				cepCheck2.Enabled =false;
				cepCheck3.Enabled =false;
				cepCheck4.Enabled =false;
				cepCheck5.Enabled =false;
				cepCheck6.Enabled =false;	
				cepCheck7.Enabled =false;
				cepCheck8.Enabled =false;
				cepCheck9.Enabled =false;	
				cepCheck10.Enabled =false;
			}else{
				cepCheck.Enabled =true;
				cepCheck2.Enabled =true;	
				cepCheck3.Enabled =true;
				cepCheck4.Enabled =true;
				cepCheck5.Enabled =true;
				cepCheck6.Enabled =true;
				cepCheck7.Enabled =true;	
				cepCheck8.Enabled =true;
				cepCheck9.Enabled =true;
				cepCheck10.Enabled =true;		
			}
		}

		private void scrCmdParam_TextChanged(object sender, System.EventArgs e)
		{
			scrParamLen.Text = scrCmdParam.TextLength.ToString();
		}

		private void repCheckAll_CheckedChanged_1(object sender, System.EventArgs e)
		{
			// Same rule as cepCheckAll_CheckedChanged, applied to the response-event boxes.
			if (repCheckAll.Checked == true){
				repCheck.Enabled =false;
				repCheck2.Enabled =false;
				repCheck3.Enabled =false;
				repCheck4.Enabled =false;
				repCheck5.Enabled =false;
				repCheck6.Enabled =false;
				repCheck7.Enabled =false;
				repCheck8.Enabled =false;
				repCheck9.Enabled =false;
				repCheck10.Enabled =false;	
			}else{
				repCheck.Enabled =true;
				repCheck2.Enabled =true;
				repCheck3.Enabled =true;
				repCheck4.Enabled =true;
				repCheck5.Enabled =true;
				repCheck6.Enabled =true;
				repCheck7.Enabled =true;
				repCheck8.Enabled =true;
				repCheck9.Enabled =true;
				repCheck10.Enabled =true;		
			}
		}

		private void sdrrSendData_TextChanged_1(object sender, System.EventArgs e)
		{
			sdrrSendDataLen.Text = sdrrSendData.TextLength.ToString();
		}

		private void scCmdParam_TextChanged(object sender, System.EventArgs e)
		{
			scParamLen.Text = scCmdParam.TextLength.ToString();
		}

		private void sbdqSendData_TextChanged(object sender, System.EventArgs e)
		{
			//2文字で1バイトのため2で除算
			// Integer division drops an odd trailing character, so 5 characters show as 2 bytes.
			sbdqSendDataLen.Text = (sbdqSendData.TextLength / 2).ToString();
		}

		private void sdbccSendData_TextChanged_1(object sender, System.EventArgs e)
		{
			sdbccSendDataLen.Text = sdbccSendData.TextLength.ToString();
		}

		private void OpSendData1_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendData1.Checked == true){
				rdResData.Clear();
				rdResData.Refresh();
				rdDataLen.Clear();
				rdDataLen.Refresh();
			}
		}

		private void OpSendData2_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendData2.Checked == true){
				rbdResData.Clear();
				rbdResData.Refresh();
			}
		}

		private void OpSendBinaryDataQR1_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendBinaryDataQR1.Checked == true){
				rbdResData.Clear();
				rbdResData.Refresh();
				rbdDataLenRes.Clear();
				rbdDataLenRes.Refresh();
			}
		}

		private void OpSendBinaryDataQR2_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendBinaryDataQR2.Checked == true){
				rbdResData.Clear();
				rbdResData.Refresh();
				rbdDataLenRes.Clear();
				rbdDataLenRes.Refresh();
				OpEVT_RXCHAR_Return3.Checked = true;
			}
		}

		private void radioButton20_CheckedChanged(object sender, System.EventArgs e)
		{
			// Acts on OpSendDataBCC1's state, not on the control that raised the event.
			if (OpSendDataBCC1.Checked == true){
				rdbccResData.Clear();
				rdbccResDataLen.Clear();
				rdbccResData.Refresh();
				rdbccResDataLen.Refresh();
			}		
		}

		private void OpEVT_RXCHAR_Return4_CheckedChanged(object sender, System.EventArgs e)
		{
			// Acts only when OpEVT_RXCHAR_Return2 is checked, whichever control raised the event.
			if (OpEVT_RXCHAR_Return2.Checked == true){
				rdbccResData.Clear();
				rdbccResDataLen.Clear();
				rdbccResData.Refresh();
				rdbccResDataLen.Refresh();
			}				
		}

		private void OpSendCommand1_CheckedChanged(object sender, System.EventArgs e)
		{
			if (OpSendCommand1.Checked == true){
				rrCOMSTS.Clear();
				rrCOMSTS.Refresh();
				rrERRSEN.Clear();
				rrERRSEN.Refresh();
				rrResDATA.Clear();
				rrResDATA.Refresh();
			}		
		}

		/// <summary>
		/// With no worker selected, the function runs synchronously on the window's thread. Its
		/// result handler still goes through BeginInvoke and runs after this handler returns.
		/// RunningThread shows where the call went.
		/// </summary>
		private void CallCrwFunction(CrwFunction crwFunction){
			Worker w = GetSelectedThread();
			if(w == null){
				RunningThread.Text = "Main";
				crwFunction.Call();
			}else{
				RunningThread.Text = w.GetName();
				w.CallCrwFunction(crwFunction);
			}
		}
		/// <summary>
		/// Returns null for "Main" and also when no thread option is checked. Either way
		/// CallCrwFunction runs the call on the window's thread.
		/// </summary>
		private Worker GetSelectedThread(){
			// このアプリケーションで使用するマルチスレッドクラス
			if (opThreadMain.Checked) {
				return null;
			}
			if (opThreadWorker1.Checked) {
				return myWorker1;
			} else if (opThreadWorker2.Checked) {
				return myWorker2;
			} else if (opThreadWorker3.Checked) {
				return myWorker3;
			} else {
				return null;
			}
		}

		/// <summary>
		/// Returns false only when the file is not found, leaving FileVersion unchanged. Other
		/// exceptions from GetVersionInfo propagate to the caller.
		/// </summary>
		private bool GetVerion(string FullPath,ref string FileVersion)
		{
			bool WkFlg = false;
	

			try {
				System.Diagnostics.FileVersionInfo Info =
					System.Diagnostics.FileVersionInfo.GetVersionInfo(FullPath);
				FileVersion = Info.FileVersion;
				WkFlg = true;
			}
			catch (System.IO.FileNotFoundException) {
			}
			
			return WkFlg;
			
		}

		private void Form1_FormClosing(object sender, System.EventArgs e){

			short i;

			// ポートを開いていたら開放を行う
			if (portcount>0){
				// Ports 1 to 255 map to portflag elements 0 to 254. Only ports marked open are
				// closed, and the scan is skipped entirely when portcount is 0.
				for (i=1;i<=255;i++){
					if (portflag[i-1] == true){
						crwClosePort(i);
					}
				}

			}
		}
		private void lookuptoken(string token, string data, ref int index , bool offsetflag){
			// Finds the first occurrence of token. With offsetflag, moves to its last character;
			// for example, "Port=" found at 2 gives 6, the '='.
			index = data.IndexOf(token);
			if (offsetflag == true){
				int len= token.Length;
				index = index + (len-1);
			}
		}
		private void nexttoken(string data, ref int index)
		{
			// Always moves at least one character, then skips any run of '=' and spaces. It stops
			// on the first other character.
			while(true){
				index += 1;
				if (!((data[index]=='=') || (data[index]==' '))) break;
			}
		}

		private void Form1_Load(object sender, System.EventArgs e)
		{
			//ToolTipにcomponentを設定してインスタンス化
			this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
		}

		private void CmbLog_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			string str;
			string logstr="";

			classIniFile ini = new classIniFile();
			//NetCOM64.iniからLOG情報を取得
			logstr = ini.ReadIni("Log","Logging","");
			//ドロップダウンメニューから選択した値
			str = Mid(CmbLog.Text,1,2);
			// Keeps the first two characters of the selection without surrounding spaces. For
			// example, "3 xyz" gives "3 " and then "3".
			str = str.Trim();
			// LOG情報をNetCOM64.iniに記録
			ini.WriteIni("Log","Logging",str);
			//NetCOM64.iniを変更した場合は再起動のダイアログ表示
			if (logstr != str){
				DialogResult res;
				res = MessageBox.Show("LOG設定の設定が変更になっており、反映させるには一度アプリケーションを再起動させる必要があります。" + Environment.NewLine + "終了させる場合は「はい」を、しない場合は「いいえ」をクリックして下さい","PCRW64_VB",MessageBoxButtons.YesNo,MessageBoxIcon.Exclamation,MessageBoxDefaultButton.Button3);
				if (res == DialogResult.Yes){
					Application.Exit();
				}
			}
			toolTip1.SetToolTip(CmbLog,CmbLog.Text);
		}

		protected override void Dispose(bool disposing )
		{
			// Managed components are released only on an explicit Dispose, not on finalization.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}


	}
}
