' Shared numeric codes for the card reader/writer interface: Short return values from its
' functions, and Integer bit flags reported through response, binary, BCC-check and raw serial
' port events. Return codes reuse 0, 1 and 2 under several names, so their meaning depends on
' which call returned them, while error codes start at 100. Event flags are single bits combined
' with Or and tested with And, and each family's ALL constant sets every bit.
Option Strict On

Module basPCardRW64
#Region "定数"

'-------------------- 関数の戻り値 --------------------
    '=========================
    Public Const RET_CRW_SUCCESS       As Short = &H0      '正常終了
    ''' <summary>
    ''' ACK and RESPONSE equal SUCCESS (0), so a zero result alone cannot tell which of the three
    ''' applies.
    ''' </summary>
    Public Const RET_CRW_ACK           As Short = &H0      '１バイトのＪｏｂ番号（通信成功）
    Public Const RET_CRW_RESPONSE      As Short = &H0      'レスポンス

    ''' <summary>
    ''' FAILURE, NAK and READY all share 1, so READY and FAILURE are indistinguishable by value
    ''' alone.
    ''' </summary>
    Public Const RET_CRW_FAILURE       As Short = &H1      '失敗終了
    Public Const RET_CRW_NAK           As Short = &H1      'Ｎ／Ａコード（失敗）
    Public Const RET_CRW_READY         As Short = &H1      'レディー

    Public Const RET_CRW_BUSY          As Short = &H2      'ビジー

    ''' <summary>
    ''' Same value as RET_CRW_BUSY (2).
    ''' </summary>
    Public Const RET_CRW_NAK_BINARY    As Short = &H2      'Ｎ／Ａコード（２バイト）

'-------------------- エラー種別 --------------------
    '=========================
    Public Const RET_CRW_ERR_PARAM            As Short = 100      'パラメータ無効
    ''' <summary>
    ''' Error codes group by tens from 100: parameter and port, then 110–113 timeouts, 120 ACK
    ''' retry, 130 buffer overflow, 140 busy, and 200–201 communication write and read.
    ''' </summary>
    Public Const RET_CRW_ERR_PORT             As Short = 101      'COMポート番号がOpenPortで使用したポート番号と異なる。
    Public Const RET_CRW_ERR_RES_TIMEOUT      As Short = 110      'レスポンスタイムアウト
    Public Const RET_CRW_ERR_CTS_TIMEOUT      As Short = 111      'CTSタイムアウト
    Public Const RET_CRW_ERR_DSR              As Short = 112      'DSR OFFエラー
    ''' <summary>
    ''' Shares 112 with RET_CRW_ERR_DSR, so DSR off and DSR timeout report the same code.
    ''' </summary>
    Public Const RET_CRW_ERR_DSR_TIMEOUT      As Short = 112      'DSRタイムアウト
    Public Const RET_CRW_ERR_BUSY_TIMEOUT     As Short = 113      'BUSYタイムアウト
    Public Const RET_CRW_ERR_BCC_RETRY        As Short = 120      'ACKエラー
    Public Const RET_CRW_ERR_BUFFEROVER       As Short = 130      '受信データバッファオーバー
    Public Const RET_CRW_ERR_BUSY             As Short = 140      'ビジー中で処理を実行できない。
    Public Const RET_CRW_ERR_COMM_WRITE       As Short = 200      '通信書込みエラー
    Public Const RET_CRW_ERR_COMM_READ        As Short = 201      '通信読み込みエラー

'-------------------- 返送データのイベント用 --------------------
    '=========================
    '返送の通常データ
    Public Const EVT_RSP_CRW_RESPONSE              As Integer = &H1    '既存データの受信
    ''' <summary>
    ''' Normal events use bits &amp;H1 to &amp;H8 and errors start at &amp;H100, so value And
    ''' &amp;HFF keeps only the normal-outcome bits.
    ''' </summary>
    Public Const EVT_RSP_CRW_READY                 As Integer = &H2    '動作終了 レスポンスデータ受信
    Public Const EVT_RSP_CRW_BUSY                  As Integer = &H4    'BUSY状態発生
    Public Const EVT_RSP_CRW_CANCELED              As Integer = &H8
    '返送のエラーデータ
    Public Const EVT_RSP_CRW_ERR_RES_TIMEOUT       As Integer = &H100    'レスポンスタイムアウト
    Public Const EVT_RSP_CRW_ERR_CTS_TIMEOUT       As Integer = &H200    'CTSタイムアウト
    Public Const EVT_RSP_CRW_ERR_DSR               As Integer = &H400    'DSRタイムアウト
    Public Const EVT_RSP_CRW_ERR_BCC_RETRY         As Integer = &H800    'ACKエラー
    Public Const EVT_RSP_CRW_ERR_COMM_WRITE        As Integer = &H1000    'WriteError
    Public Const EVT_RSP_CRW_ERR_COMM_READ         As Integer = &H2000    'ReadError
    ''' <summary>
    ''' &amp;HFFFFFFFF is the Integer -1 with every bit set, so And with any event value returns it
    ''' unchanged.
    ''' </summary>
    Public Const EVT_RSP_CRW_ALL                   As Integer = &HFFFFFFFF
    
'-------------------- 返送データのイベント用(BINARY) --------------------
    '=========================
    '返送の通常データ(BINARY)
    Public Const EVT_BIN_CRW_RESPONSE       As Integer = &H1    '既存データの受信
    Public Const EVT_BIN_CRW_CANCELED       As Integer = &H8    'BuildException
    '返送のエラーデータ(BINARY)
    Public Const EVT_BIN_CRW_ERR_RES_TIMEOUT           As Integer = &H100	'レスポンスタイムアウト
    Public Const EVT_BIN_CRW_ERR_CTS_TIMEOUT           As Integer = &H200	'CTSタイムアウト
    Public Const EVT_BIN_CRW_ERR_DSR                   As Integer = &H400	'DSRタイムアウト
    Public Const EVT_BIN_CRW_ERR_BCC_RETRY             As Integer = &H800	'ACKエラー
    Public Const EVT_BIN_CRW_ERR_COMM_WRITE            As Integer = &H1000	'WriteError
    Public Const EVT_BIN_CRW_ERR_COMM_READ             As Integer = &H2000	'ReadError
    Public Const EVT_BIN_CRW_ALL                       As Integer = &HFFFFFFFF
'-------------------- 返送データのイベント用(BCC Check) --------------------
    '=========================
    '返送の通常データ(BCC Check)
    Public Const EVT_BCC_CRW_RESPONSE       As Integer = &H1    '既存データの受信
    Public Const EVT_BCC_CRW_CANCELED       As Integer = &H8    'BuildException
    '返送のエラーデータ(BCC Check)
    Public Const EVT_BCC_CRW_ERR_RES_TIMEOUT   As Integer = &H100	'レスポンスタイムアウト
    Public Const EVT_BCC_CRW_ERR_CTS_TIMEOUT   As Integer = &H200	'CTSタイムアウト
    Public Const EVT_BCC_CRW_ERR_DSR           As Integer = &H400	'DSRタイムアウト
    Public Const EVT_BCC_CRW_ERR_BCC_RETRY     As Integer = &H800	'ACKエラー
    Public Const EVT_BCC_CRW_ERR_COMM_WRITE    As Integer = &H1000	'WriteError
    Public Const EVT_BCC_CRW_ERR_COMM_READ     As Integer = &H2000	'ReadError
    Public Const EVT_BCC_CRW_ALL               As Integer = &HFFFFFFFF
    
'-------------------- port.CommEventで使用できる定数 --------------------
    '=========================
'SerialEventを取得する
    Public Const EVT_CRW_RXCHAR        As Integer = &H1        '受信文字あり
    Public Const EVT_CRW_TXEMPTY       As Integer = &H4        '送信終了
    Public Const EVT_CRW_CANCELED      As Integer = &H8        'BuildException
'Errorを取得する
    Public Const EVT_CRW_ERR_FRAME     As Integer = &H100    'フレームエラー : UART_FE
    Public Const EVT_CRW_ERR_OVERRUN   As Integer = &H200    'オーバーランエラー : UART_ROE
    Public Const EVT_CRW_ERR_PARITY    As Integer = &H400    'パリティーエラー : UART_PE
'Signalを取得する
    Public Const EVT_CRW_CTS           As Integer = &H1000    'Clear To Send信号あり : UART_CTS
    Public Const EVT_CRW_DSR           As Integer = &H2000    'Data Set Ready信号あり : UART_DSR
    Public Const EVT_CRW_RLSD          As Integer = &H4000    'Line Signal Deteck信号あり : UART_RLSD
    Public Const EVT_CRW_BREAK         As Integer = &H8000    'Break検出 : UART_BD
    ''' <summary>
    ''' &amp;H10000 needs bit 16, beyond a 16-bit value, so these flags need Integer; the Short
    ''' return-code type could not hold it.
    ''' </summary>
    Public Const EVT_CRW_RING          As Integer = &H10000    'Ring 検出 : UART_RI
'ALL
    Public Const EVT_CRW_ALL           As Integer = &HFFFFFFFF
#End Region
End Module
