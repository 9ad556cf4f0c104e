' The forms share one display, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FrmAsciiCodesTests

    ' Shows the main window as the program does, so that its Load handler fills the list.
    Private Shared Function ShowMainForm() As ASCIICode.FrmAsciiCodes
        Dim frm As New ASCIICode.FrmAsciiCodes
        frm.Show()
        ' Processes pending window messages so the form is fully shown before the test works with
        ' it.
        Application.DoEvents()
        Return frm
    End Function

    ' ShowDialog blocks, so each dialog that the copy button opens is handed to answer from a
    ' timer; the titles and messages of the dialogs, and any failure to answer, are returned.
    Private Shared Function PressCopy(frm As ASCIICode.FrmAsciiCodes, answer As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim answered As New List(Of Form)
        ' A Windows Forms timer ticks on the UI thread, and ShowDialog runs its own message loop,
        ' so ticks keep arriving while a dialog blocks the click below.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each dlg As Form In Application.OpenForms
                                           If dlg IsNot frm AndAlso dlg.Visible Then
                                               Try
                                                   ' A dialog still visible on a later tick was not
                                                   ' closed by answer; throwing here lets the catch
                                                   ' record that and close it.
                                                   If answered.Contains(dlg) Then Throw New InvalidOperationException(dlg.Name & " blieb offen")
                                                   answered.Add(dlg)
                                                   ' Recorded before answering, since answer closes the
                                                   ' dialog that owns the label.
                                                   shown.Add(dlg.Text & ": " & dlg.Controls("lblHinweistext").Text)
                                                   answer(dlg)
                                               Catch ex As Exception
                                                   ' A dialog that the answer does not close is closed here, so
                                                   ' that the test fails rather than hangs.
                                                   shown.Add(ex.Message)
                                                   dlg.Close()
                                               End Try
                                               ' Only one dialog is handled per tick, and the loop
                                               ' ends here rather than walking further over
                                               ' OpenForms, which closing a dialog changes.
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            ' PerformClick returns only once every dialog the click opened has been closed;
            ' leaving the Using then disposes the timer.
            frm.btnInsertASCIICode.PerformClick()
        End Using
        ' Empty when the click opened no dialog.
        Return shown
    End Function

    <Fact>
    Public Sub Load_FillsOneRowPerCode()
        Using frm = ShowMainForm()
            Assert.Equal("ASCIICode-Tabelle", frm.Text)
            Dim rows = frm.ListView1.Items
            ' One row per code from 0 to 255, so a row's index equals its code.
            Assert.Equal(256, rows.Count)
            ' The columns are the Chr call, the character and its numeric entity.
            Assert.Equal({"Chr(65)", "A", "&#65;"}, rows(65).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            Assert.Equal("[Leer]", rows(32).SubItems(1).Text)
            ' Row 9's entity is shown in brackets, and row 60 adds its named entity after the
            ' numeric one.
            Assert.Equal("( &#09; )", rows(9).SubItems(2).Text)
            Assert.Equal("&#60; (&lt;)", rows(60).SubItems(2).Text)
        End Using
    End Sub

    ''' <summary>
    ''' A doubled ampersand in a button's text shows one literal ampersand, because a single one
    ''' marks a mnemonic; the expected texts keep that escaping.
    ''' </summary>
    <Theory>
    <InlineData(65, "    &&#65; einfügen", True)>
    <InlineData(60, "    &&#60; oder &&lt; einfügen", True)>
    <InlineData(9, "    Zeichen nicht einfügbar", False)>
    Public Sub SelectingRow_NamesWhatTheButtonCopies(row As Integer, text As String, enabled As Boolean)
        Using frm = ShowMainForm()
            ' Selecting a row raises the list's selection change, which updates the button's text
            ' and Enabled state.
            frm.ListView1.Items(row).Selected = True
            Assert.Equal(text, frm.btnInsertASCIICode.Text)
            Assert.Equal(enabled, frm.btnInsertASCIICode.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingRows_ButtonFollowsTheFirstSelectedRow()
        Using frm = ShowMainForm()
            frm.ListView1.Items(65).Selected = True
            ' With nothing selected, the button is disabled.
            frm.ListView1.Items(65).Selected = False
            Assert.False(frm.btnInsertASCIICode.Enabled)
            frm.ListView1.Items(9).Selected = True
            ' Row 9 still decides the button even though 65 is selected after it, so 65's copyable
            ' entity is not offered.
            frm.ListView1.Items(65).Selected = True
            Assert.Equal("    Zeichen nicht einfügbar", frm.btnInsertASCIICode.Text)
            Assert.False(frm.btnInsertASCIICode.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Beenden_ClosesTheWindow()
        ' There is no Using because the click is expected to close the form, and Close disposes a
        ' form shown without ShowDialog.
        Dim frm = ShowMainForm()
        frm.btnBeenden.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub CopyButton_CopiesTheEntityAndConfirms()
        Using frm = ShowMainForm()
            frm.ListView1.Items(65).Selected = True
            ' Exactly one dialog appears, the confirmation, and it is closed with its OK button.
            Dim shown = PressCopy(frm, Sub(dlg) CType(dlg, ASCIICode.FrmMessagebox).btnOK.PerformClick())
            Assert.Equal("&#65;", Clipboard.GetText())
            Assert.Equal({"Text in Zwischenablage: &&#65;" & vbNewLine & "wurde erfolgreich in die Zwischenablage eingefügt!"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub CopyButton_CopiesNothingForAControlCode()
        Using frm = ShowMainForm()
            ' Setting a known value beforehand shows that the clipboard was left untouched.
            Clipboard.SetText("vorher")
            frm.ListView1.Items(9).Selected = True
            ' The button is disabled, so PerformClick raises no click and no dialog opens.
            Assert.Empty(PressCopy(frm, Sub(dlg) dlg.Close()))
            Assert.False(frm.btnInsertASCIICode.Enabled)
            Assert.Equal("vorher", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CopyButton_CopiesTheChosenOfTwoEntities()
        Using frm = ShowMainForm()
            frm.ListView1.Items(60).Selected = True
            ' Stays Nothing if no input box appears, which fails the assertion below.
            Dim offered As String() = Nothing
            Dim shown = PressCopy(frm, Sub(dlg)
                                           Dim box = TryCast(dlg, ASCIICode.FrmCboInputBox)
                                           If box Is Nothing Then
                                               CType(dlg, ASCIICode.FrmMessagebox).btnOK.PerformClick()
                                           Else
                                               offered = box.cboString.Items.Cast(Of String).ToArray()
                                               ' Index 1 picks the named entity instead of the
                                               ' numeric one.
                                               box.cboString.SelectedIndex = 1
                                               box.btnOK.PerformClick()
                                           End If
                                       End Sub)
            Assert.Equal({"&#60;", "&lt;"}, offered)
            Assert.Equal("&lt;", Clipboard.GetText())
            ' The input box and then the confirmation.
            Assert.Equal(2, shown.Count)
            Assert.EndsWith("&&lt;" & vbNewLine & "wurde erfolgreich in die Zwischenablage eingefügt!", shown(1))
        End Using
    End Sub

    <Fact>
    Public Sub CopyButton_AbbrechenCopiesNothing()
        Using frm = ShowMainForm()
            Clipboard.SetText("vorher")
            ' Row 38 also opens the input box, as the cast in the answer assumes.
            frm.ListView1.Items(38).Selected = True
            Dim shown = PressCopy(frm, Sub(dlg) CType(dlg, ASCIICode.FrmCboInputBox).btnAbbrechen.PerformClick())
            ' Only the input box was shown, so cancelling skips the confirmation.
            Assert.Equal(1, shown.Count)
            Assert.Equal("vorher", Clipboard.GetText())
        End Using
    End Sub
End Class
