' Opens, checks and closes the serial port held in gobjSerialPort, which fncSendTag writes label
' commands to. fncPortOpen must run first: it opens the port at 8 data bits, no parity and one
' stop bit, with RTS/CTS handshaking, DTR on and a two-second write timeout. It returns an empty
' string on success or the exception message on failure.
Option Strict On
Imports System.IO.Ports

Module modSerialTag

    Public gobjSerialPort As SerialPort             'シリアルポートオブジェクト
    Public gblnFlgCancel As Boolean                 '中止を選択された場合、Trueとする。
    'タイムアウト設定（ミリSec)
    Private intTimeOutSend As Integer = 2000      '送信：２秒

    Public Function fncPortOpen(ByVal strPort As String, ByVal intBaudRate As Integer) As String

        Dim strMsg As String = ""

        gblnFlgCancel = False
        Try
            gobjSerialPort = My.Computer.Ports.OpenSerialPort(strPort, intBaudRate, Parity.None, 8, StopBits.One)

            With gobjSerialPort
                'DTR信号を送出する
                .DtrEnable = True
                'RTS/CTSフロー制御を有効にする
                .Handshake = System.IO.Ports.Handshake.RequestToSend
                .WriteTimeout = intTimeOutSend
            End With

        Catch ex As Exception
            strMsg = ex.Message
        End Try

        Return strMsg

    End Function
    Public Function fncPortClose() As Integer

        If gobjSerialPort.IsOpen Then
            gobjSerialPort.Close()
        End If

        Return 0

    End Function
    ''' <summary>
    ''' Polls DSR and runs DoEvents between checks so the window keeps responding. If DSR is off for
    ''' lngTimeOut milliseconds, Retry restarts the stopwatch for another full wait and Cancel
    ''' returns False. Returns True as soon as DSR is held.
    ''' </summary>
    Public Function fncCheck_DSR(ByVal lngTimeOut As Long) As Boolean

        Dim Ret As DialogResult

        Dim objsw As Stopwatch   '経過時間測定用ストップウォッチオブジェクト
        Dim strm As String

        objsw = Stopwatch.StartNew             'ストップウォッチ開始
        strm = "プリンターの準備ができていません DSR=OFF。 プリンタを確認して下さい。"

        Do Until gobjSerialPort.DsrHolding

            If lngTimeOut < objsw.ElapsedMilliseconds Then
                Ret = MessageBox.Show(strm, "確認", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning)

                If Ret = Windows.Forms.DialogResult.Cancel Then
                    Return False
                Else
                    objsw.Reset()
                    objsw.Start()
                End If

            End If

            My.Application.DoEvents()

        Loop

        Return True

    End Function
End Module
