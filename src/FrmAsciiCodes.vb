' Builds a table of the 256 codes from Chr(0) to Chr(255), one row each, showing the code, the
' character and its HTML numeric or named entity, and lets the user copy an entity to the
' clipboard. Load fills the ListView once, and the handlers afterwards read a row's index as its
' character code. A selection change relabels and enables the toolbar button directly or through
' SetDefault. A button click and a double click both go through InsertSelectedItemText, which
' reads the third column, offers a choice when two forms are stored and confirms a copy with a
' dialog. Codes below 32 and code 127 are never copied.
Imports System.Net
Public Class FrmAsciiCodes
    ''' <summary>
    ''' Holds only the form's icon, as image 0, which every row shows; the form creates it and
    ''' disposes it when closing.
    ''' </summary>
    Private TempImageList As New System.Windows.Forms.ImageList

    Private Sub FrmAsciiCodes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TempImageList.Dispose()
    End Sub
    Private Sub FrmAsciiCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .Text = My.Application.Info.AssemblyName & "-Tabelle"
            ' Added first, so this bitmap is image index 0, the index each row uses below.
            .TempImageList.Images.Add(Me.Icon.ToBitmap())
        End With

        With ListView1
            .SmallImageList = TempImageList
            .FullRowSelect = True
            .GridLines = True
            .View = View.Details
            .Columns.Add("Code")
            .Columns.Add("Zeichen")
            .Columns.Add("Unicode in HTML")
            ' The "/" yields a Double that is rounded on assignment; a width of 600 gives 190, so
            ' the columns get 185, 185 and 190.
            Dim itmWidth As Integer = Me.Width / 3 - 10
            .Columns(0).Width = itmWidth - 5
            .Columns(1).Width = itmWidth - 5
            .Columns(2).Width = itmWidth
            Dim i As Integer = 0
            .Items.Clear()
            ' Rows are added in code order from 0 to 255, and the selection handlers read a row's
            ' index as its code.
            Do While i <= 255
                Try
                    Dim Char_i As String
                    Char_i = Chr(i)
                    .Items.Add("Chr(" & i & ")")
                    ' The space is shown as a word so its cell does not look empty.
                    If i = 32 Then 'Leer
                        .Items(.Items.Count - 1).SubItems.Add("[Leer]")
                    Else
                        .Items(.Items.Count - 1).SubItems.Add(Char_i)
                    End If
                    Dim htmlEncoded As String = WebUtility.HtmlEncode(Char_i)
                    ' Format "0#" pads to at least two digits: 9 gives "&#09;", 65 gives "&#65;",
                    ' 200 gives "&#200;".
                    Dim sHTMLCode As String = "&#" & Format(i, "0#") & ";"

                    ' An unchanged result means the encoder needs no entity; codes below 32 and
                    ' 127 are wrapped in "( )" to mark them as control codes.
                    If htmlEncoded = Char_i Then
                        'nicht konvertierungsbedürftig
                        If i >= 32 And i <> 127 Then
                            .Items(.Items.Count - 1).SubItems.Add(sHTMLCode)
                        Else
                            .Items(.Items.Count - 1).SubItems.Add("( " & sHTMLCode & " )")
                        End If
                    ElseIf htmlEncoded = sHTMLCode Then
                        ' The encoder already produced the same numeric form, so it is shown once
                        ' without a pair.
                        .Items(.Items.Count - 1).SubItems.Add(htmlEncoded)
                    Else
                        ' Both the numeric form and the named form are stored, for example "&#60;
                        ' (&lt;)". The copy step splits them apart again at "(".
                        .Items(.Items.Count - 1).SubItems.Add(sHTMLCode & " (" & htmlEncoded & ")")
                    End If

                    .Items(.Items.Count - 1).ImageIndex = 0

                Catch ex As Exception
                    ' On an exception, an extra row naming the failing code is added.
                    .Items.Add("Fehler in " & i)
                End Try
                i += 1
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Copies the selected row's entity. It finds the first selected row, takes its index as the
    ''' code and the third column as the text. For codes from 32 up, except 127, a single entry is
    ''' copied directly and an "X (Y)" pair is offered as a choice. Otherwise the button is
    ''' disabled. Any exception is shown in a message box.
    ''' </summary>
    Private Sub InsertSelectedItemText()
        Try
            With ListView1


                If .Items.Count > 0 Then
                    Dim iItemIndex As Integer = -1
                    Dim sInsertText As String = String.Empty
                    For i As Integer = 0 To .Items.Count - 1
                        If .Items(i).Selected Then
                            iItemIndex = i
                            sInsertText = .Items(i).SubItems.Item(2).Text
                            Exit For
                        End If
                    Next

                    If iItemIndex >= 32 And iItemIndex <> 127 Then
                        'nicht konvertierungsbedürftig
                        btnInsertASCIICode.Enabled = True
                        If sInsertText <> String.Empty Then
                            If InStr(sInsertText, "(") = 0 Then
                                My.Computer.Clipboard.SetText(sInsertText)
                                ' Reading the clipboard back confirms the copy before the dialog
                                ' appears; if the texts differ, nothing is reported.
                                If My.Computer.Clipboard.GetText = sInsertText Then
                                    'Insert Text
                                    Dim HinweisDialog As New FrmMessagebox
                                    With HinweisDialog
                                        .Text = "Text in Zwischenablage"
                                        ' The leading "&" makes "&&" at the start; a label that
                                        ' treats "&" as a mnemonic marker shows that as one
                                        ' literal ampersand, so "&#60;" displays intact.
                                        .lblHinweistext.Text = "&" & sInsertText & vbNewLine & "wurde erfolgreich in die Zwischenablage eingefügt!"
                                        .ShowDialog()
                                        .Dispose()
                                    End With
                                End If
                            Else

                                ' Only rows of the form "X (Y)" reach this split. Rows with "( X
                                ' )" are codes below 32 or 127, which are excluded above. For
                                ' "&#38; (&amp;)" this gives "&#38;" and "&amp;".
                                Dim ary As String() = Split(sInsertText, "(")
                                Dim sTextOutside As String = ary(0).Trim
                                Dim sTextInside As String = ary(1).Trim
                                sTextInside = Replace(sTextInside, ")", "")
                                Dim AuswahlDialog As New FrmCboInputBox
                                With AuswahlDialog
                                    .Text = "Auswahl zweier Einträge!"
                                    .lblHinweistext.Text = "Es stehen 2 Einträge zur Wahl!" & vbNewLine & vbNewLine & "&" & sTextOutside & " oder &" & sTextInside & vbNewLine & vbNewLine & "Wähle deinen Eintrag!"
                                    .cboString.Items.Add(sTextOutside)
                                    .cboString.Items.Add(sTextInside)
                                    ' The numeric form, added first, is preselected.
                                    .cboString.SelectedIndex = 0
                                    If .ShowDialog = Windows.Forms.DialogResult.OK Then

                                        Dim sInsertSelectedText As String = .InputText
                                        My.Computer.Clipboard.SetText(sInsertSelectedText)
                                        If My.Computer.Clipboard.GetText = sInsertSelectedText Then
                                            'Insert Text
                                            Dim HinweisDialog As New FrmMessagebox
                                            With HinweisDialog
                                                .Text = "Text in Zwischenablage"
                                                .lblHinweistext.Text = "&" & sInsertSelectedText & vbNewLine & "wurde erfolgreich in die Zwischenablage eingefügt!"
                                                .ShowDialog()
                                                .Dispose()
                                            End With
                                        End If
                                    End If
                                    ' The choice dialog is disposed whether or not the user
                                    ' confirmed.
                                    .Dispose()
                                End With
                            End If
                        End If
                    Else
                        ' Reached with no selection (index -1) or with a control code; the button
                        ' stays disabled until an insertable row is selected.
                        btnInsertASCIICode.Enabled = False
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Fehler in tbbtnInsertASCIICode_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the button. With no index, or an index from 32 up other than 127, it shows the
    ''' generic insert label; other indexes show that the character cannot be inserted, for example
    ''' SetDefault(10). The tooltip mirrors the text.
    ''' </summary>
    Private Sub SetDefault(Optional ByVal iItemIndex As Integer = -1)
        With Me.btnInsertASCIICode
            If iItemIndex > -1 Then
                If iItemIndex >= 32 And iItemIndex <> 127 Then
                    .Text = Space(4) & "Unicode-Zeichen einfügen"
                Else
                    .Text = Space(4) & "Zeichen nicht einfügbar"
                End If

            Else
                .Text = Space(4) & "Unicode-Zeichen einfügen"
            End If
            .ToolTipText = .Text
            ' SetDefault always disables the button, whatever text it sets.
            .Enabled = False
        End With
    End Sub

    Private Sub btnInsertASCIICode_Click(sender As System.Object, e As System.EventArgs) Handles btnInsertASCIICode.Click
        ' Button and double click share one routine, so both follow the same selection and
        ' clipboard rules.
        Call InsertSelectedItemText()
    End Sub

    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Call InsertSelectedItemText()
    End Sub

    ''' <summary>
    ''' Previews on the button what a click would copy. For "&amp;#60; (&amp;lt;)" the text becomes
    ''' "&amp;&amp;#60; oder &amp;&amp;lt; einfügen", with the doubled ampersands for mnemonic
    ''' display. The tooltip uses the plain entities without the extra "&amp;".
    ''' </summary>
    Private Sub ListView1_ItemSelectionChanged(sender As System.Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        Try
            With ListView1

                If .Items.Count > 0 Then
                    ' The first selected row's index is taken as the character code, the same
                    ' rule that InsertSelectedItemText uses; with no row selected it is -1.
                    Dim iItemIndex As Integer = If(.SelectedIndices.Count > 0, .SelectedIndices(0), -1)
                    If iItemIndex >= 32 And iItemIndex <> 127 Then
                        'nicht konvertierungsbedürftig
                        Dim sInsertText As String = String.Empty
                        For i As Integer = 0 To .Items.Count - 1
                            If .Items(i).Selected Then
                                ' The same first-selected-row search as the copy step, so the
                                ' preview matches what gets copied.
                                sInsertText = .Items(i).SubItems.Item(2).Text
                                Exit For
                            End If
                        Next

                        btnInsertASCIICode.Enabled = True
                        If InStr(sInsertText, "(") = 0 Then
                            With btnInsertASCIICode
                                .Text = Space(4) & "&" & sInsertText & " einfügen"
                                .ToolTipText = Space(4) & sInsertText & " in die Zwischenablage einfügen"
                            End With
                        Else
                            ' Same split as in InsertSelectedItemText, giving the numeric form
                            ' outside and the named form inside the parentheses.
                            Dim ary As String() = Split(sInsertText, "(")
                            Dim sTextOutside As String = ary(0).Trim
                            Dim sTextInside As String = ary(1).Trim
                            sTextInside = Replace(sTextInside, ")", "")

                            With Me.btnInsertASCIICode
                                .Text = Space(4) & "&" & sTextOutside & " oder &" & sTextInside & " einfügen"
                                .ToolTipText = Space(4) & sTextOutside & " oder " & sTextInside & " in die Zwischenablage einfügen"
                            End With

                        End If
                    Else
                        ' The index is passed on so the button can say the character is not
                        ' insertable.
                        SetDefault(iItemIndex)
                    End If

                Else
                    ' An empty list leaves nothing to select, so the generic disabled label is
                    ' restored.
                    SetDefault()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Fehler in ListViewASCIITable_ItemSelectionChanged")
        End Try
    End Sub

    Private Sub btnBeenden_Click(sender As System.Object, e As System.EventArgs) Handles btnBeenden.Click
        ' Closing raises FormClosing, which disposes the image list.
        Me.Close()
    End Sub
End Class
