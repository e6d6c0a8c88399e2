Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 試験の共通処理。プログラムを試験フォルダの SK0310.exe として起動した形にし（設定は INI\ から）、
''' 画面は専用の UI スレッドで動かします。キー入力は xdotool（実際の X のキー）で送ります。
''' タグプリンターの代替（stubs/printer.sh）を COM1 に起動し、届いたデータは COM1.out に残ります。
''' </summary>
Friend Module modTestUI

    ''' <summary>
    ''' Binds to the running Mono runtime's own exported function, so it resolves only when the
    ''' tests are hosted by Mono.
    ''' </summary>
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    Friend ReadOnly gstrBinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    ''' <summary>
    ''' Goes up five directory levels from the test output folder, which must sit that deep under
    ''' the root holding src/INI and stubs.
    ''' </summary>
    Friend ReadOnly gstrRoot As String = Path.GetFullPath(Path.Combine(gstrBinDir, "../../../../.."))
    Private ReadOnly mstrPrinterOut As String = Path.Combine(gstrBinDir, "COM1.out")

    ''' <summary>
    ''' A hidden control whose handle is created on the UI thread; Invoke and BeginInvoke pass
    ''' through it to that thread. Being non-Nothing also marks setup as done.
    ''' </summary>
    Private mctlUI As Control
    ''' <summary>
    ''' It is never cleared, so after one UI exception every later subWaitFor call throws.
    ''' </summary>
    Private mexcUI As Exception                         'UI スレッドで処理されなかった例外
    Private mprcPrinter As Process

    ''' <summary>
    ''' Runs lazily from each UI entry point. It has no locking and depends on the test run being
    ''' serial (see the assembly attribute).
    ''' </summary>
    Private Sub subInit()

        If mctlUI IsNot Nothing Then Return

        ' Application.StartupPath を試験フォルダにする（mono SK0310.exe で起動した時と同じ）
        mono_runtime_set_main_args(1, {Path.Combine(gstrBinDir, "SK0310.exe")})

        subResetIni()
        ' The stub is started only after the INI reset. It receives the root-relative script path,
        ' the bin folder and the literal argument 1.
        mprcPrinter = Process.Start(New ProcessStartInfo("sh", String.Format("""{0}/stubs/printer.sh"" ""{1}"" 1", gstrRoot, gstrBinDir)) With {.UseShellExecute = False})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not mprcPrinter.HasExited Then mprcPrinter.Kill()
        ' Waits until the stub has created COM1 in the bin folder, so the program does not open
        ' the port before it exists.
        subWaitFor(Function() File.Exists(Path.Combine(gstrBinDir, "COM1")))

        ' The event holds the caller back until mctlUI has a handle. Invoking through a control
        ' without a handle would fail.
        Dim evtReady As New ManualResetEvent(False)
        Dim thdUI As New Thread(Sub()
                                    AddHandler Application.ThreadException, Sub(sender, e) mexcUI = e.Exception
                                    mctlUI = New Control
                                    ' Forces the handle to be created on this thread, which makes
                                    ' it the thread that receives every Invoke.
                                    mctlUI.CreateControl()
                                    evtReady.Set()
                                    ' Runs a message loop with no form, so it lasts until the
                                    ' process ends.
                                    Application.Run()
                                End Sub)
        ' A background thread lets the test process exit without stopping this loop.
        thdUI.IsBackground = True
        thdUI.SetApartmentState(ApartmentState.STA)
        thdUI.Start()
        evtReady.WaitOne()

    End Sub

    ''' <summary>試験フォルダの設定（INI\）を src/INI の出荷時のものに戻します。</summary>
    Friend Sub subResetIni()
        For Each strFile As String In Directory.GetFiles(Path.Combine(gstrRoot, "src/INI"))
            File.Copy(strFile, Path.Combine(gstrBinDir, "INI", Path.GetFileName(strFile)), True)
        Next
    End Sub

    ''' <summary>UI スレッドで実行して結果を返します。</summary>
    Friend Function fncUI(Of T)(ByVal fnc As Func(Of T)) As T
        subInit()
        ' Invoke returns Object and waits; an exception thrown inside fnc reaches the caller here.
        Return DirectCast(mctlUI.Invoke(fnc), T)
    End Function

    Friend Sub subUI(ByVal act As Action)
        subInit()
        mctlUI.Invoke(act)
    End Sub

    ''' <summary>UI スレッドで開始だけします（ダイアログを開く処理など）。終了は EndInvoke で待ちます。</summary>
    Friend Function fncUIBegin(ByVal act As Action) As IAsyncResult
        subInit()
        ' Returns at once, so a delegate that blocks on a modal dialog does not block the test
        ' thread. The test can then work the dialog and call subUIEnd.
        Return mctlUI.BeginInvoke(act)
    End Function

    ''' <summary>キーパネルのキー intKey（1～24）を押した時と同じ処理を始めます。</summary>
    Friend Function fncFkey(ByVal frm As frmSK0310, ByVal intKey As Integer) As IAsyncResult
        Return fncUIBegin(Sub() frm.CntFP.cntFkey_Down_Chk(intKey))
    End Function

    Friend Sub subUIEnd(ByVal ar As IAsyncResult)
        ' Polling rather than blocking lets a UI-thread exception or a 20-second timeout surface.
        ' EndInvoke then rethrows any exception raised by the delegate.
        subWaitFor(Function() ar.IsCompleted, 20000)
        mctlUI.EndInvoke(ar)
    End Sub

    Friend Sub subWaitFor(ByVal fnc As Func(Of Boolean), Optional ByVal intMs As Integer = 10000)
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do Until fnc()
            ' The UI exception is checked before the timeout, so the real cause is reported first.
            If mexcUI IsNot Nothing Then Throw New Exception("画面の処理で例外", mexcUI)
            If sw.ElapsedMilliseconds > intMs Then
                ' The titles of the visible forms are gathered on the UI thread to show where the
                ' flow stopped.
                Throw New TimeoutException("待ち時間を超えました。開いている画面: " &
                    String.Join(", ", fncUI(Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.Text).ToArray)))
            End If
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' メイン画面（既定のインスタンス）。未表示なら表示し、blnWait なら起動処理（Timer1）の終了を待ちます。
    ''' </summary>
    Friend Function fncMain(Optional ByVal blnWait As Boolean = True) As frmSK0310
        ' The default instance is read on the UI thread so that, if it is created here, it is
        ' created on that thread.
        Dim frm As frmSK0310 = fncUI(Function() SK0310.My.MyProject.Forms.frmSK0310)
        If Not fncUI(Function() frm.Visible) Then
            fncUIBegin(Sub() frm.Show())
            ' With blnWait False, the caller must wait for startup itself, for example with
            ' subWaitStarted.
            If blnWait Then subWaitStarted(frm)
        End If
        Return frm
    End Function

    ''' <summary>起動処理（Timer1）が終わり、最初の案内が出るまで待ちます。</summary>
    Friend Sub subWaitStarted(ByVal frm As frmSK0310)
        ' Readiness needs both conditions. If the first prompt text differs, this times out after
        ' 10 seconds.
        subWaitFor(Function() fncUI(Function() Not frm.Timer1.Enabled AndAlso frm.CntFP.mcntFPstrMsg = "検索条件：　発注／仕入を指定して下さい"))
    End Sub

    ''' <summary>メイン画面を閉じます（完了指定の無い F1 と同じ）。</summary>
    Friend Sub subCloseMain()
        Dim frm As frmSK0310 = fncUI(Function() SK0310.My.MyProject.Forms.frmSK0310)
        If fncUI(Function() frm.Visible) Then subUI(Sub() frm.Close())
    End Sub

    ''' <summary>表示された T のダイアログを待って返します。</summary>
    Friend Function fncWaitForm(Of T As Form)() As T
        Dim frm As T = Nothing
        subWaitFor(Function()
                       frm = fncUI(Function() Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible))
                       Return frm IsNot Nothing
                   End Function)
        Return frm
    End Function

    ''' <summary>タグプリンターの代替に届いたデータ（offset 以降）を Shift_JIS で読みます。</summary>
    Friend Function fncPrinted(ByVal lngOffset As Long) As String
        ' The whole file is read on each call. Example: fncPrinterSize gives 120 before printing
        ' and the file grows to 180, so fncPrinted(120) decodes the last 60 bytes.
        Dim aryByte() As Byte = File.ReadAllBytes(mstrPrinterOut)
        Return Text.Encoding.GetEncoding("Shift_JIS").GetString(aryByte, CInt(lngOffset), aryByte.Length - CInt(lngOffset))
    End Function

    Friend Function fncPrinterSize() As Long
        ' Returns 0 before the stub has written anything, so it serves as an offset for
        ' fncPrinted.
        Return If(File.Exists(mstrPrinterOut), New FileInfo(mstrPrinterOut).Length, 0)
    End Function

    ''' <summary>データベースの代替へ SELECT を投げます（プログラムと同じ接続）。</summary>
    Friend Function fncQuery(ByVal strSQL As String, ByVal ParamArray aryParam() As Object) As DataTable
        Return fncUI(Function()
                         Dim dtb As New DataTable
                         ' Runs on the UI thread with the program's own connection object, so the
                         ' query uses the same connection and thread as the program.
                         fncDB_Load(gobjCommDB.mcnnMate, strSQL, dtb, aryParam)
                         Return dtb
                     End Function)
    End Function

    ''' <summary>xdotool で実際のキーを送ります（例 "5", "Tab", "shift+F1"）。UI の処理を待ちます。</summary>
    Friend Sub subKeys(ByVal ParamArray aryKey() As String)
        ' xdotool sends the keys to the focused window with 50 ms between them. The call waits for
        ' it to finish before going idle.
        Using prc As Process = Process.Start(New ProcessStartInfo("xdotool", "key --delay 50 " & String.Join(" ", aryKey)) With {.UseShellExecute = False})
            prc.WaitForExit()
        End Using
        subIdle()
    End Sub

    ''' <summary>UI スレッドのメッセージ処理が一巡するまで待ちます。</summary>
    Friend Sub subIdle()
        ' The sleep gives the X events time to reach the queue before DoEvents processes them.
        Thread.Sleep(300)
        subUI(Sub() Application.DoEvents())
    End Sub

    ''' <summary>開いているメッセージボックスを待ち、その文を返して、指定の答えで閉じます。</summary>
    Friend Function fncAnswerMessage(Optional ByVal intAnswer As DialogResult = DialogResult.OK) As String
        Dim frm As Form = Nothing
        subWaitFor(Function()
                       ' The message box form is matched by its type name because its type is not
                       ' accessible here.
                       frm = fncUI(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible))
                       Return frm IsNot Nothing
                   End Function)
        Dim strText As String = fncUI(Function()
                                          frm.DialogResult = intAnswer
                                          Return CStr(frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
                                      End Function)
        subWaitFor(Function() fncUI(Function() Not frm.Visible))
        Return strText
    End Function

End Module
