Imports System.IO

''' <summary>担当者：担当者一覧・パスワード入力を frmSK0310 の処理から動かします。</summary>
Public Class StaffTests

    ''' <summary>担当者一覧が開くのを待ち、コード lngCD の行を選んで Enter で決めます。</summary>
    Private Sub subPickStaff(ByVal lngCD As Long)
        ' Drives staff selection from the main form's F担当 key. subPickStaff picks a row in the
        ' staff list by its code text and confirms with Return, subPassword types a password into
        ' the password dialog, and fncStaff reads header slots 8 and 9 as code and name. The tests
        ' cover a staff member without a password who is kept after a restart, a wrong and then a
        ' right password, and a stored staff code 99 that shows 担当者未登録 and opens the list at
        ' start-up.
        Dim frmPick As frmMASTER_GET.mfrmMASTER_GET = fncWaitForm(Of frmMASTER_GET.mfrmMASTER_GET)()
        subUI(Sub()
                  Dim lvw As ListView = frmPick.Controls.OfType(Of ListView).First
                  ' The row is found by its unpadded code text, so 3 matches "3", although the
                  ' header shows "00003".
                  lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = lngCD.ToString).Selected = True
                  lvw.Focus()
              End Sub)
        subKeys("Return")
    End Sub

    Private Sub subPassword(ByVal strPass As String)
        fncWaitForm(Of cls共通.mFrmPassWord)()
        ' Each character is sent as its own key, followed by Return.
        subKeys(strPass.Select(Function(c) c.ToString).Concat({"Return"}).ToArray)
    End Sub

    Private Function fncStaff(ByVal frm As frmSK0310) As String
        Return fncUI(Function() frm.CntHP.mcntHP_NAME(8) & " " & frm.CntHP.mcntHP_NAME(9))
    End Function

    <Fact>
    Public Sub StaffWithoutPassword_IsTaken_AndShownAfterRestart()
        Dim frm As frmSK0310 = fncMain()
        Dim ar As IAsyncResult = fncFkey(frm, F担当)
        subPickStaff(3)
        subUIEnd(ar)
        Assert.Equal("00003 佐藤　次郎", fncStaff(frm))

        subCloseMain()
        Assert.Equal("00003 佐藤　次郎", fncStaff(fncMain()))
    End Sub

    <Fact>
    Public Sub StaffWithPassword_TakenOnlyWithRightPassword()
        Dim frm As frmSK0310 = fncMain()
        Dim ar As IAsyncResult = fncFkey(frm, F担当)
        subPickStaff(2)
        subPassword("9999")
        Assert.Equal("パスワードが違います。担当者入力できません", fncAnswerMessage())
        ' The refused password leaves the header without staff 2.
        Assert.NotEqual("00002 鈴木　花子", fncStaff(frm))

        ' The list opens again after the refusal, so the same pending key call goes on with a
        ' second pick.
        subPickStaff(2)
        subPassword("1234")
        subUIEnd(ar)
        Assert.Equal("00002 鈴木　花子", fncStaff(frm))
    End Sub

    <Fact>
    Public Sub UnregisteredStaff_ShowsNotRegistered_AndOpensList()
        subCloseMain()
        Dim strIni As String = Path.Combine(gstrBinDir, "INI", "mate_get.xml")
        ' Whatever digits the stored 担当者 value had become 99 before the next start.
        File.WriteAllText(strIni, System.Text.RegularExpressions.Regex.Replace(File.ReadAllText(strIni), "<Xml担当者>\d*</Xml担当者>", "<Xml担当者>99</Xml担当者>"))
        Dim frm As frmSK0310 = fncMain(False)

        fncWaitForm(Of frmMASTER_GET.mfrmMASTER_GET)()
        Assert.Equal("担当者未登録", fncUI(Function() frm.CntHP.mcntHP_NAME(9)))
        subPickStaff(1)
        subWaitStarted(frm)
        Assert.Equal("00001 山田　太郎", fncStaff(frm))
    End Sub

End Class
