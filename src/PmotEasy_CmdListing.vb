' Edits a program held as PmotProgramItem entries in lstList, saves it as a numbered text file,
' and builds an IF command string from the tokens in _inputData. Cut, copy and paste share a
' clipboard made of _CopyItem and _CopyItemMax. After each change to the list, the IDs are
' renumbered so that every item's ID equals its position plus one. _bolDirty records unsaved
' changes and _SaveFileName holds the current target file. Both are set by the edit and file
' handlers, and cmdNew_Click reads both. ViewEditButton and ViewFileButton set which controls are
' enabled, based on the selection, the list size and the _intInputType state, and the handlers
' call them after they act.
Partial Public Class PmotEasy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a condition code, then the IF number in hex, then the ELSE number in hex. Token 1 is
    ''' a sensor name, token 2 is ON or OFF, tokens 4 and 5 are the IF digits, token 6 may be
    ''' "ELSE", and the ELSE digits follow it. For example, with tokens 1 to 7 set to
    ''' "IRL","OFF",-,"1","2","ELSE","3" and _inputDataPoint at 7, the result is "E6" &amp; Hex(12)
    ''' &amp; Hex(3), which is "E6C3". Each number becomes one or two hex characters, so the length
    ''' of the result varies.
    ''' </summary>
    Private Function GetIfInputData() As String
        My.Application.Log.WriteEntry("GetIfInputData", TraceEventType.Start)
        Try

            Dim IF_Condition As String
            Dim IF_ConditionData As String
            Dim ELSE_ConditionData As String
            Dim intDataPoint As Integer
            'If
            IF_Condition = "E4"
            ' A sensor name not listed here keeps the default "E4". For each listed name, a second
            ' token other than "ON" or "OFF" gets the same code as "ON".
            If _inputDataPoint >= 1 Then
                Select Case _inputData(1)
                    Case "IRL"
                        If _inputData(2) = "ON" Then
                            IF_Condition = "E4"
                        ElseIf _inputData(2) = "OFF" Then
                            IF_Condition = "E6"
                        Else
                            IF_Condition = "E4"
                        End If
                    Case "IRR"
                        If _inputData(2) = "ON" Then
                            IF_Condition = "E5"
                        ElseIf _inputData(2) = "OFF" Then
                            IF_Condition = "E7"
                        Else
                            IF_Condition = "E5"
                        End If
                    Case "UFL"
                        If _inputData(2) = "ON" Then
                            IF_Condition = "E8"
                        ElseIf _inputData(2) = "OFF" Then
                            IF_Condition = "EA"
                        Else
                            IF_Condition = "E8"
                        End If
                    Case "UFR"
                        If _inputData(2) = "ON" Then
                            IF_Condition = "E9"
                        ElseIf _inputData(2) = "OFF" Then
                            IF_Condition = "EB"
                        Else
                            IF_Condition = "E9"
                        End If
                    Case "UBL"
                        If _inputData(2) = "ON" Then
                            IF_Condition = "EC"
                        ElseIf _inputData(2) = "OFF" Then
                            IF_Condition = "EE"
                        Else
                            IF_Condition = "EC"
                        End If
                    Case "UBR"
                        If _inputData(2) = "ON" Then
                            IF_Condition = "ED"
                        ElseIf _inputData(2) = "OFF" Then
                            IF_Condition = "EF"
                        Else
                            IF_Condition = "ED"
                        End If
                End Select
            End If

            '1-9
            IF_ConditionData = "F"
            ' Without a digit at index 4 the IF value stays "F".
            If _inputDataPoint >= 4 Then
                ' The digit test looks only at the first character of the token, by comparing
                ' character codes.
                If Asc(_inputData(4)) >= Asc("0") And Asc(_inputData(4)) <= Asc("9") Then
                    IF_ConditionData = _inputData(4)
                End If
                'Decade.
                If _inputDataPoint >= 5 And IF_ConditionData <> "F" Then
                    If Asc(_inputData(5)) >= Asc("0") And Asc(_inputData(5)) <= Asc("9") Then
                        IF_ConditionData &= _inputData(5)
                    End If
                End If
                If IF_ConditionData <> "F" Then
                    ' CInt then Hex turns the decimal text into hex, so "12" becomes "C" and "99"
                    ' becomes "63". If there is no digit, the value stays "F".
                    IF_ConditionData = Hex(CInt(IF_ConditionData))
                End If
            End If

            intDataPoint = 6
            'Else.
            If _inputData(6) = "ELSE" Then
                ' When the ELSE keyword is present, the ELSE digits start one token later, at
                ' index 7 instead of 6.
                intDataPoint += 1
            End If
            ELSE_ConditionData = "F"
            If _inputDataPoint >= intDataPoint Then
                If Asc(_inputData(intDataPoint)) >= Asc("0") And Asc(_inputData(intDataPoint)) <= Asc("9") Then
                    ELSE_ConditionData = _inputData(intDataPoint)
                End If
                ' The index moves forward whether or not the first ELSE token was a digit, so the
                ' second-digit check always looks at the following token.
                intDataPoint += 1
                'Decade.
                If _inputDataPoint >= intDataPoint Then
                    If Asc(_inputData(intDataPoint)) >= Asc("0") And Asc(_inputData(intDataPoint)) <= Asc("9") Then
                        ELSE_ConditionData &= _inputData(intDataPoint)
                    End If
                End If
                If ELSE_ConditionData <> "" Then
                    ELSE_ConditionData = Hex(CInt(ELSE_ConditionData))
                End If
            End If

            GetIfInputData = IF_Condition & _
                             IF_ConditionData & _
                             ELSE_ConditionData
        Catch ex As Exception
            ' The error is logged under this method's name and then thrown again to the caller.
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetIfInputData")
            Throw ex
        End Try
    End Function
    'Display Control Buttons.
    Private Sub ViewEditButton()
        ' Enables the insert-mode option buttons and the Cut, Copy, Delete and Paste buttons only
        ' when something is selected and the state is Waiting. In the InputStart and Inputting
        ' states it disables them, along with the list itself.
        My.Application.Log.WriteEntry("ViewEditButton", TraceEventType.Start)
        Try
            '------------------------------------------------------------------------
            ' Screen IF Option Button
            '------------------------------------------------------------------------
            If lstList.SelectedItems.Count = 0 Then
                radLineAfter.Enabled = False
                radLineEnd.Enabled = False
                radLineOverride.Enabled = False
            Else
                If _intInputType = _CmdInputType.Waiting Then
                    'Waiting.
                    radLineAfter.Enabled = True
                    radLineEnd.Enabled = True
                    radLineOverride.Enabled = True
                ElseIf _intInputType = _CmdInputType.InputStart Then
                    'Input Start.
                    radLineAfter.Enabled = False
                    radLineEnd.Enabled = False
                    radLineOverride.Enabled = False
                ElseIf _intInputType = _CmdInputType.Inputting Then
                    'Inputting.
                    radLineAfter.Enabled = False
                    radLineEnd.Enabled = False
                    radLineOverride.Enabled = False
                End If
            End If

            '------------------------------------------------------------------------------
            ' Screen Button
            '------------------------------------------------------------------------------
            If lstList.SelectedItems.Count = 0 Then
                cmdCut.Enabled = False
                cmdCopy.Enabled = False
                cmdDelete.Enabled = False
                cmdPaste.Enabled = False
            Else
                If _intInputType = _CmdInputType.Waiting Then
                    'Waiting.
                    cmdCut.Enabled = True
                    cmdCopy.Enabled = True
                    cmdDelete.Enabled = True
                    ' Paste needs a non-empty clipboard, and override mode turns it off.
                    ' cmdPaste_Click also returns without doing anything in that mode.
                    If _CopyItemMax = 0 Or radLineOverride.Checked = True Then
                        cmdPaste.Enabled = False
                    Else
                        cmdPaste.Enabled = True
                    End If
                ElseIf _intInputType = _CmdInputType.InputStart Then
                    'Input Start.
                    cmdCut.Enabled = False
                    cmdCopy.Enabled = False
                    cmdDelete.Enabled = False
                    cmdPaste.Enabled = False
                ElseIf _intInputType = _CmdInputType.Inputting Then
                    'Inputting.
                    cmdCut.Enabled = False
                    cmdCopy.Enabled = False
                    cmdDelete.Enabled = False
                    cmdPaste.Enabled = False
                End If
            End If

            ' The list accepts clicks only while Waiting, so the selection cannot change while a
            ' command is being entered.
            If _intInputType = _CmdInputType.Waiting Then
                'Waiting.
                lstList.Enabled = True
            Else
                lstList.Enabled = False
            End If

            My.Application.Log.WriteEntry("ViewEditButton", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewEditButton")
            Throw ex
        End Try
    End Sub
#Region "Screen Button --------------------------------------------"
    Private Sub cmdCopy_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles cmdCopy.Click
        ' The click is handled only when the button's NowMouseButtons reports the left button.
        If cmdCopy.NowMouseButtons <> MouseButtons.Left Then Exit Sub
        If lstList.SelectedIndices.Count >= 0 Then
            ' The selected items are put into the clipboard in ascending index order. Paste later
            ' adds clones of them, so later edits to the list do not touch the pasted copies.
            _CopyItemMax = lstList.SelectedIndices.Count

            For i As Integer = 0 To _CopyItemMax - 1
                _CopyItem(i) = CType(lstList.Items(lstList.SelectedIndices(i)), PmotProgramItem)
            Next
        End If
        ViewEditButton()
    End Sub
    Private Sub cmdCut_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles cmdCut.Click
        If cmdCut.NowMouseButtons <> MouseButtons.Left Then Exit Sub
        If lstList.SelectedIndices.Count >= 0 Then
            _CopyItemMax = lstList.SelectedIndices.Count

            For i As Integer = 0 To _CopyItemMax - 1
                _CopyItem(i) = CType(lstList.Items(lstList.SelectedIndices(i)), PmotProgramItem)
            Next

            ' Cut is copy followed by ListItemDel, so the removed items stay in the clipboard and
            ' can be pasted back.
            ListItemDel()
        End If
        ViewEditButton()
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdDelete.Click
        If cmdDelete.NowMouseButtons <> MouseButtons.Left Then Exit Sub
        If lstList.SelectedItems.Count >= 0 Then
            ' Delete removes the selection without touching the clipboard.
            ListItemDel()
        End If
        ViewEditButton()
    End Sub
    ''' <summary>
    ''' Removes every selected item, selects a nearby item, renumbers the IDs and updates _bolDirty.
    ''' BeginUpdate and EndUpdate stop the list from repainting during the batch.
    ''' </summary>
    Private Sub ListItemDel()
        Dim NowItem As PmotProgramItem

        lstList.BeginUpdate()
        If lstList.SelectedItems.Count >= 0 Then
            Dim intFirstSelected As Integer = 0
            If lstList.SelectedIndices.Count > 0 Then
                ' intFirstSelected stays 0 when nothing is selected.
                intFirstSelected = lstList.SelectedIndices(0)
            End If
            ' Items are removed from the highest index down, so indices not yet removed still
            ' point to the same items.
            For i As Integer = lstList.SelectedIndices.Count - 1 To 0 Step -1
                lstList.Items.RemoveAt(lstList.SelectedIndices(i))
            Next
            'Choose an item from the user world focus.
            If lstList.Items.Count > 0 Then
                ' Selecting then deselecting item 0 changes the selection before the replacement
                ' item is chosen below.
                lstList.SetSelected(0, True)
                lstList.SetSelected(0, False)

                ' The item that moved into the first removed position is selected, or the last
                ' item if the removal reached the end. For example, with 5 items and indices 3 and
                ' 4 removed, 3 items remain and index 2 is selected.
                If lstList.Items.Count <= intFirstSelected Then
                    lstList.SetSelected(lstList.Items.Count - 1, True)
                Else
                    lstList.SetSelected(intFirstSelected, True)
                End If

                ' Items before the first removed index keep their IDs, so renumbering starts there
                ' and sets each ID to its index plus one.
                For i As Integer = intFirstSelected To lstList.Items.Count - 1
                    NowItem = CType(lstList.Items(i), PmotProgramItem)
                    NowItem.ID = i + 1
                    lstList.Items(i) = NowItem
                Next
                _bolDirty = True
            Else
                ' An emptied list is marked as having no unsaved changes.
                _bolDirty = False
            End If
        End If
        lstList.EndUpdate()
    End Sub
    Private Sub cmdPaste_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles cmdPaste.Click
        If cmdPaste.NowMouseButtons <> MouseButtons.Left Then Exit Sub
        Dim intPasteSelect As Integer
        Dim NowItem As PmotProgramItem

        '-----------
        'Max Item
        '-----------
        If lstList.Items.Count + _CopyItemMax > 60 Then
            InitInputData()
            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_ProListMax, My.Resources.Mes_PMP_ProListMaxUS), _
                            My.Resources.MesBoxTitle_PMP)
            Exit Sub
        End If

        'Paste.
        Dim PasteAfterFlag As Integer
        ' An empty list always appends. Otherwise the line-after option inserts, override mode
        ' exits, and any other mode appends.
        If lstList.Items.Count = 0 Then
            PasteAfterFlag = 0
        Else
            If radLineAfter.Checked = True Then
                PasteAfterFlag = 1
            ElseIf radLineOverride.Checked = True Then
                Exit Sub
            Else
                PasteAfterFlag = 0
            End If
        End If

        Dim i As Integer
        Select Case PasteAfterFlag
            '------------------
            '1.End of the line
            '------------------
            Case 0
                lstList.BeginUpdate()
                For i = 0 To _CopyItemMax - 1
                    ' Each item is cloned, so the same clipboard can be pasted more than once
                    ' without sharing objects with the list.
                    lstList.Items.Add(_CopyItem(i).Clone())
                Next
                lstList.EndUpdate()
                ' After appending, the last pasted item becomes the one selected.
                intPasteSelect = lstList.Items.Count - 1

                '------------------
                '2.Paste the specified line.
                '------------------
            Case 1
                NowItem = CType(lstList.SelectedItems(0), PmotProgramItem)
                intPasteSelect = lstList.SelectedIndices(0)
                ' Inserting the clipboard in reverse at one fixed index keeps its order. For
                ' example, clipboard A,B at index 2 gives A at 2, B at 3, and the item that was
                ' selected moves to 4.
                For i = _CopyItemMax - 1 To 0 Step -1
                    lstList.Items.Insert(intPasteSelect, _CopyItem(i).Clone())
                Next
        End Select


        ' All IDs are renumbered because insertion shifts every later item.
        For i = 0 To lstList.Items.Count - 1
            NowItem = CType(lstList.Items(i), PmotProgramItem)
            NowItem.ID = i + 1
            lstList.Items(i) = NowItem
        Next

        ' Every item is deselected so that only the pasted position ends up selected.
        For i = 0 To lstList.Items.Count - 1
            lstList.SetSelected(i, False)
        Next

        _bolDirty = True

        'Choose an item from the user world focus.
        lstList.SetSelected(intPasteSelect, True)

        'Screens Page Display.
        NowItem = CType(lstList.Items(intPasteSelect), PmotProgramItem)
        ' The row information is set directly for the pasted item.
        lblRowInfo.Text = NowItem.ViewInfoData
    End Sub
#End Region

#Region "Screen File Operation-------------------------------------"

    Private Sub cmdSaveAs_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdSaveAs.Click
        My.Application.Log.WriteEntry("cmdSaveAs_Click", TraceEventType.Start)
        Try
            If cmdSaveAs.NowMouseButtons <> MouseButtons.Left Then Exit Sub

            ' An empty name makes SaveFileData show the file dialog.
            SaveFileData("")

            'Display Control Buttons.
            ViewFileButton()
            My.Application.Log.WriteEntry("cmdSaveAs_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdSaveAs_Click")
            Throw ex
        End Try
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        My.Application.Log.WriteEntry("cmdSave_Click", TraceEventType.Start)
        Try
            If cmdSave.NowMouseButtons <> MouseButtons.Left Then Exit Sub

            ' _SaveFileName is empty until the first successful save or after New, so the first
            ' Save also shows the dialog.
            SaveFileData(_SaveFileName)

            'Display Control Buttons.
            ViewFileButton()
            My.Application.Log.WriteEntry("cmdSave_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdSave_Click")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Writes six header lines and then one numbered line per item, then clears _bolDirty and
    ''' stores the file name. An empty list, a cancelled dialog or any exception returns with
    ''' _bolDirty and _SaveFileName unchanged. Errors are shown in a message box and not thrown, and
    ''' cmdNew_Click relies on the flag staying set in those cases.
    ''' </summary>
    Private Sub SaveFileData(ByVal FileName As String)
        My.Application.Log.WriteEntry("SaveFileData", TraceEventType.Start)
        Try
            If lstList.Items.Count = 0 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_001, My.Resources.Mes_PMP_001US), My.Resources.MesBoxTitle_PMP)
                Exit Sub
            End If

            If FileName = "" Then
                SaveFileDialog1.RestoreDirectory = True
                SaveFileDialog1.OverwritePrompt = True
                ' The dialog opens in the last folder used for saving, and the folder chosen is
                ' written back to My.Settings.
                SaveFileDialog1.InitialDirectory = My.Settings.EndSelectPas
                SaveFileDialog1.Filter = TextUtil.GetMesJP_US(My.Resources.FileTypePM_Save, My.Resources.FileTypePM_Save_US)
                SaveFileDialog1.FilterIndex = 1

                If txtTitle.Text <> "" Then
                    ' The title is offered as the default file name, with the program extension
                    ' added.
                    SaveFileDialog1.FileName = txtTitle.Text & My.Resources.FileTypePM_SaveID
                End If

                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    My.Settings.EndSelectPas = IO.Path.GetDirectoryName(SaveFileDialog1.FileName)

                    If IO.Path.GetExtension(SaveFileDialog1.FileName) = My.Resources.FileTypePM_SaveID Then
                        FileName = SaveFileDialog1.FileName
                    End If
                Else
                    Exit Sub
                End If
            End If

            Dim intLineMax As Integer
            ' The array's upper bound is Count + 5, so it has Count + 6 slots: indices 0 to 5 for
            ' the header and 6 onward for the items, with none left over.
            intLineMax = lstList.Items.Count + 5
            'End Line Add.
            Dim strPrintDataN(intLineMax) As String
            Dim strProName As String
            strProName = TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileTitle, My.Resources.Mes_PMP_FileTitleUS)

            ' A title still equal to the default text is replaced by the file name without its
            ' extension, unless that name is also the default text.
            If txtTitle.Text = strProName Then
                If System.IO.Path.GetFileNameWithoutExtension(FileName) = strProName Then
                Else
                    txtTitle.Text = System.IO.Path.GetFileNameWithoutExtension(FileName)
                End If
            End If


            strPrintDataN(0) = "PROGRAMTYPE P!MOT"
            strPrintDataN(1) = ""
            strPrintDataN(2) = "PROGRAMMODE EASY"
            strPrintDataN(3) = ""
            strPrintDataN(4) = "PROGRAMTITLE " & txtTitle.Text
            strPrintDataN(5) = ""
            Dim NowItem As PmotProgramItem
            For i As Integer = 0 To lstList.Items.Count - 1
                NowItem = CType(lstList.Items(i), PmotProgramItem)
                ' Lines are numbered in steps of 10 with four digits, so the first item is "0010"
                ' and the sixtieth is "0600". The number is followed by a space and the item's
                ' ProgramData.
                strPrintDataN(i + 6) = Format((i + 1) * 10, "0000") & " " & NowItem.ProgramData
            Next

            ' The file is overwritten rather than appended to, and it is written in the system's
            ' default ANSI encoding.
            Using sw As New System.IO.StreamWriter(FileName, False, System.Text.Encoding.Default)
                For i As Integer = 0 To strPrintDataN.Length - 1
                    sw.WriteLine(strPrintDataN(i))
                Next
            End Using

            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_003, My.Resources.Mes_RAKD_003US), My.Resources.MesBoxTitle_PMP)

            _bolDirty = False
            _SaveFileName = FileName
            My.Application.Log.WriteEntry("SaveFileData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SaveFileData")
            ' The exception is not thrown again, so the callers go on to refresh the buttons even
            ' after a failed save.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    'Display Control Buttons.
    Private Sub ViewFileButton()
        ' With a non-empty list, all the file buttons are enabled only while Waiting. With an
        ' empty list, the second block enables Save and Save As no matter what the first block
        ' set, and SaveFileData's own empty check then refuses the save. Send and Simulation need
        ' a non-empty list in the Waiting state.
        My.Application.Log.WriteEntry("ViewFileButton", TraceEventType.Start)
        Try
            If lstList.Items.Count > 0 Then
                cmdSaveAs.Enabled = True
                cmdSave.Enabled = True
            Else
                cmdSave.Enabled = False
                cmdSaveAs.Enabled = False
            End If

            If lstList.Items.Count = 0 Then
                cmdSend.Enabled = False
                cmdSimulation.Enabled = False
                cmdNew.Enabled = True
                cmdOpen.Enabled = True
                cmdSave.Enabled = True
                cmdSaveAs.Enabled = True
                cmdClose.Enabled = True
            Else
                If _intInputType = _CmdInputType.Waiting Then
                    'Waiting.
                    cmdSend.Enabled = True
                    cmdSimulation.Enabled = True
                    cmdNew.Enabled = True
                    cmdOpen.Enabled = True
                    cmdSave.Enabled = True
                    cmdSaveAs.Enabled = True
                    cmdClose.Enabled = True
                ElseIf _intInputType = _CmdInputType.InputStart Then
                    'Input Start.
                    cmdSend.Enabled = False
                    cmdSimulation.Enabled = False
                    cmdNew.Enabled = False
                    cmdOpen.Enabled = False
                    cmdSave.Enabled = False
                    cmdSaveAs.Enabled = False
                    cmdClose.Enabled = False
                ElseIf _intInputType = _CmdInputType.Inputting Then
                    'Inputting.
                    cmdSend.Enabled = False
                    cmdSimulation.Enabled = False
                    cmdNew.Enabled = False
                    cmdOpen.Enabled = False
                    cmdSave.Enabled = False
                    cmdSaveAs.Enabled = False
                    cmdClose.Enabled = False
                End If
            End If
            My.Application.Log.WriteEntry("ViewFileButton", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewFileButton")
            Throw ex
        End Try
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles cmdNew.Click
        My.Application.Log.WriteEntry("cmdNew_Click", TraceEventType.Start)
        Try
            ' The click is handled only when the button's NowMouseButtons reports the left button.
            If cmdNew.NowMouseButtons <> MouseButtons.Left Then Exit Sub

            ' Unsaved changes are confirmed first. Yes saves and continues, Cancel keeps
            ' everything, and No drops the changes.
            If _bolDirty = True Then
                Dim DialogReturn As Integer

                DialogReturn = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_SaveFile1 & vbNewLine & _
                                                                    My.Resources.Mes_PMP_SaveFile2, _
                                                                    My.Resources.Mes_PMP_SaveFile1US & vbNewLine & _
                                                                    My.Resources.Mes_PMP_SaveFile2US), _
                                               My.Resources.MesBoxTitle_PMP, _
                                               MessageBoxButtons.YesNoCancel, _
                                               MessageBoxIcon.Exclamation, _
                                               MessageBoxDefaultButton.Button1)
                ' No falls through and discards the changes.
                Select Case DialogReturn
                    Case DialogResult.Yes
                        ' A save that was cancelled or failed leaves the flag set and keeps the
                        ' list, as Cancel does.
                        SaveFileData(_SaveFileName)
                        If _bolDirty Then Exit Sub

                    Case DialogResult.Cancel
                        Exit Sub
                End Select

            End If

            ' The list is cleared before the refresh calls, so they see an empty list and an empty
            ' selection.
            lstList.Items.Clear()
            InitInputData()
            radLineEnd.Checked = True
            ViewButton()
            ViewEditButton()

            'Display Control Buttons.
            ViewFileButton()

            ViewInfoLabel()

            ' The title goes back to the default text, and the empty _SaveFileName makes the next
            ' Save show the dialog.
            txtTitle.Text = TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileTitle, My.Resources.Mes_PMP_FileTitleUS)
            _bolDirty = False
            _SaveFileName = ""
            My.Application.Log.WriteEntry("cmdNew_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdNew_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected item's ViewInfoData in lblRowInfo. When SelectedIndex is -1, the label is
    ''' cleared. With more than one item selected, SelectedIndex is the lowest selected index.
    ''' </summary>
    Private Sub ViewInfoLabel()
        My.Application.Log.WriteEntry("ViewInfoLabel", TraceEventType.Start)
        Try
            Dim NowItem As PmotProgramItem

            If lstList.SelectedIndex >= 0 Then
                NowItem = CType(lstList.Items(lstList.SelectedIndex), PmotProgramItem)
                lblRowInfo.Text = NowItem.ViewInfoData

            Else
                lblRowInfo.Text = ""
            End If
            My.Application.Log.WriteEntry("ViewInfoLabel", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewInfoLabel")
            Throw ex
        End Try
    End Sub

    Private Sub lstList_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles lstList.SelectedIndexChanged
        ' Every change of selection refreshes the row information, including changes made from
        ' code in ListItemDel and paste.
        ViewInfoLabel()
    End Sub


#End Region

End Class
