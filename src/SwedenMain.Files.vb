' Handles opening and saving data files, and sends menu and toolbar clicks to shared routines.
' Opening runs through CmdReaddata. It first offers to save unsaved changes (HenkouFlg = 1).
' DataFileOpen then picks a file and calls a reader chosen by its extension, and DataSetToForm
' fills the form. Saving copies form data into memory with DataSetToMem before SaveFile writes
' SVName; FileUpdate falls back to the save-as dialog while SVName is empty. CancelFlg carries a
' dialog cancel back to the caller, and HenkouFlg is cleared after each successful load or save.
Partial Public Class SwedenMain

    Private Sub CmdReaddata()
        Dim Body As String
        Dim Ans As DialogResult

        If HenkouFlg = 1 Then                           'データが変わった時
            Body = "ファイル " & WLFname & " の内容が変更されています。" & vbCrLf & vbCrLf & "変更を保存しますか。"
            Ans = MsgBox(Body, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, TestName)
            Select Case Ans
                Case DialogResult.Yes
                    If SVName = "" Then                 'データファイルが指定されていなければ
                        FileNewsave()                   'ファイル指定を行い、保存
                        ' FileNewsave sets CancelFlg to 1 when its dialog is dismissed, so the
                        ' open is abandoned and the unsaved data stays on the form.
                        If CancelFlg = 1 Then Exit Sub  ' 保存がキャンセルされたら開かない
                        WLFname = SVName
                    Else                                'データファイルが指定されていれば保存
                        DataSetToMem()
                        SaveFile(SVName)                'ファイル更新保存
                    End If
                Case DialogResult.No
                ' No drops the changes and goes on to open another file.
                Case Else
                    ' Cancel, or closing the message box, leaves the current data untouched.
                    Exit Sub
            End Select
        End If

        DataFileOpen()                                  'ファイル指定、データ読込み
        If CancelFlg = 0 Then                           'キャンセルされた時以外
            DataSetToForm()                             'データをフォームに転送
        Else
            ' CancelFlg is reset here so a cancelled open does not look cancelled to the next
            ' caller.
            CancelFlg = 0
            Exit Sub
        End If

        HenkouFlg = 0
        ' GetFileName already removes the folder, so the split yields one element and UBound picks
        ' it, e.g. "C:\d\A1.SWD" gives "A1.SWD".
        Dim FNAME() As String = Split(System.IO.Path.GetFileName(OFName), "\")
        MeFName = FNAME(UBound(FNAME))
        Me.Text = TestName & " - " & MeFName
        Me.TxbNumber.Focus()
    End Sub

    Private Sub DataFileOpen()
        Dim Bun() As String
        Dim FSel As DialogResult

        CancelFlg = 0
        Dim Filt As String = TestName & "(*.SWD)|*.SWD|"
        With OpenFileDialog1
            .Filter = Filt & "ジオカルテGTDファイル (*.GTD)|*.GTD|ジオカルテggdファイル (*.ggd)|*.ggd|ジオカルテg25ファイル (*.g25)|*.g25|すべてのファイル (*.*)|*.*"
            .FilterIndex = 1
            FSel = .ShowDialog
            If FSel = Windows.Forms.DialogResult.OK Then
                OFName = .FileName
                Dim BN() As String = Split(OFName, ".")

                ' The extension is the text after the last dot, cut to three characters and
                ' uppercased, so "x.g25" gives "G25" and "x.swdx" gives "SWD"; a name with no dot
                ' uses the first three characters of the whole path.
                FileExt = StrConv(Mid(BN(UBound(BN)), 1, 3), VbStrConv.Uppercase)

                Select Case FileExt
                    Case "SWD"
                        ' Only SWD files set SVName to the opened path, so a later Save overwrites
                        ' the same file.
                        ReadFile((OFName))
                        WLFname = OFName
                        SVName = OFName

                    Case "GTD"
                        Bun = Split(System.IO.Path.GetFileName(OFName), "\")
                        ' Bangou is the file name minus its last four characters, e.g. "B12.GTD"
                        ' gives "B12", which fits a dot plus a three-letter extension. SVName
                        ' becomes "B12.SWD" with no folder, so it is a relative path.
                        Bangou = Mid(Bun(UBound(Bun)), 1, Bun(UBound(Bun)).Length - 4)
                        ReadGTD((OFName))
                        WLFname = OFName
                        SVName = Bangou & ".SWD"

                    Case "GGD", "G25"
                        Bun = Split(System.IO.Path.GetFileName(OFName), "\")
                        Bangou = Mid(Bun(UBound(Bun)), 1, Bun(UBound(Bun)).Length - 4)
                        ' GGD and G25 files share ReadGGD and name their save target the same way
                        ' as GTD files.
                        ReadGGD((OFName))
                        WLFname = OFName
                        SVName = Bangou & ".SWD"

                    Case Else
                        ' Any other file is not read, so the open stops as if cancelled.
                        CancelFlg = 1
                End Select
            Else
                CancelFlg = 1
            End If
        End With
    End Sub

    Private Sub FileNewsave()
        Dim FSel As DialogResult
        Dim Fname() As String

        CancelFlg = 0
        Dim Filt As String = TestName & "(*.SWD)|*.SWD|"
        With SaveFileDialog1
            ' Bangou is offered as the default name, so after an import the dialog suggests the
            ' imported file's base name.
            .FileName = Bangou
            .Filter = Filt & "すべてのファイル (*.*)|*.*"
            .FilterIndex = 1
            FSel = .ShowDialog
            If FSel = Windows.Forms.DialogResult.OK Then
                ' Form values are pushed to memory before writing, so edits not yet copied are
                ' saved; DataSetToForm afterwards reloads the form from memory.
                DataSetToMem()
                SVName = .FileName
                SaveFile((SVName))
                OFName = SVName
                DataSetToForm()
                HenkouFlg = 0
            Else
                CancelFlg = 1
                ans = vbCancel
            End If
        End With

        ' After a cancel OFName is unchanged, so the title is rebuilt from the previously opened
        ' or saved file; it is skipped only while no file has been opened or saved.
        If OFName <> "" Then
            Fname = Split(System.IO.Path.GetFileName(OFName), "\")
            MeFName = Fname(UBound(Fname))
            Me.Text = TestName & " - " & MeFName
        End If

        Me.TxbNumber.Focus()
    End Sub

    Private Sub FileUpdate()
        ' An empty SVName means no save target exists yet, so Save behaves like Save As.
        If SVName = "" Then
            FileNewsave()
        Else
            DataSetToMem()
            SaveFile((SVName))
            DataSetToForm()
            HenkouFlg = 0
        End If
    End Sub

    ''' <summary>
    ''' Each menu item and its toolbar button call the same routine, so a behaviour change belongs
    ''' in that routine.
    ''' </summary>
    Private Sub MsOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsOpen.Click
        CmdReaddata()
    End Sub

    Private Sub TsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbOpen.Click
        CmdReaddata()
    End Sub

    Private Sub MsSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsSaveAs.Click
        FileNewsave()
    End Sub

    Private Sub TsbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSaveAs.Click
        FileNewsave()
    End Sub

    Private Sub MsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsSave.Click
        FileUpdate()
    End Sub

    Private Sub TsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSave.Click
        FileUpdate()
    End Sub

    Private Sub MsQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsQuit.Click
        Me.Close()
    End Sub

    Private Sub MsDatasheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsDatasheet.Click
        CmdDataSheet()
    End Sub

    Private Sub TsbDatasheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbDatasheet.Click
        CmdDataSheet()
    End Sub

    Private Sub MsPSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsPSetting.Click
        PrinterSetup()
    End Sub

    Private Sub TsbPSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbPSetting.Click
        PrinterSetup()
    End Sub

    Private Sub MsSeqPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsSeqPrint.Click
        Dim FSel As DialogResult
        ' The check box and radio states are copied into flags before FrmSeqPrint opens, then
        ' copied back after it closes, so values changed in that dialog also show on this form.
        If ChkNchi.Checked = True Then
            flgNchi = 1
        Else
            flgNchi = 0
        End If
        If ChkQu.Checked = True Then
            flgQu = 1
        Else
            flgQu = 0
        End If
        If ChkShiji.Checked = True Then
            flgQa = 1
        Else
            flgQa = 0
        End If
        If RBtnHeiban.Checked = True Then
            QaType = 1
        Else
            QaType = 0
        End If
        FSel = FrmSeqPrint.ShowDialog
        If flgNchi = 0 Then
            ChkNchi.Checked = False
        Else
            ChkNchi.Checked = True
        End If
        If flgQu = 0 Then
            ChkQu.Checked = False
        Else
            ChkQu.Checked = True
        End If
        If flgQa = 0 Then
            ChkShiji.Checked = False
        Else
            ChkShiji.Checked = True
        End If
        ' QaType 0 selects RBtnKokko, and 1 selects RBtnHeiban.
        If QaType = 1 Then                          'Qaタイプ(0-くい頭　1-平板載荷試験位置
            RBtnHeiban.Checked = True
        Else
            RBtnKokko.Checked = True
        End If
        ' The caution labels are rebuilt from the current HyojiCalc and RoundMeth values once the
        ' dialog closes.
        LblCaution1.Text = CalCautTxt(0, HyojiCalc)     'サウンディング深度測定方式、摩擦力測定装置に関する注意文
        LblCaution2.Text = CalCautTxt(1, RoundMeth)     '小数点以下の処理方法に関する注意文
    End Sub

    Private Sub MsOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsOption.Click
        FrmOption.ShowDialog()
        ' Rebuilt after FrmOption closes for the same reason as after the sequence print dialog.
        LblCaution1.Text = CalCautTxt(0, HyojiCalc)     'サウンディング深度測定方式、摩擦力測定装置に関する注意文
        LblCaution2.Text = CalCautTxt(1, RoundMeth)     '小数点以下の処理方法に関する注意文
    End Sub

    Private Sub TSDXF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSDXF.Click
        ' The DXF export runs only when N1 is at least 2; otherwise a message asks for test data
        ' to be entered.
        If N1 < 2 Then
            MessageBox.Show("有効なデータがありません。" & vbCrLf & vbCrLf & _
                            "　　　　　　　　　　試験データを入力してください。", "DXFファイル作成")
        Else
            ' Memory is refreshed from the form first, so the DXF form works on the values
            ' currently shown.
            DataSetToMem()
            FrmSwdDXF.ShowDialog()
        End If
    End Sub

    Private Sub MsHowto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsHowto.Click
        FrmReadme.ShowDialog()
    End Sub

    Private Sub MsVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MsVersion.Click
        FrmAbout.ShowDialog()
    End Sub
End Class
