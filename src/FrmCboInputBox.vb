Public Class FrmCboInputBox

    ' The entry chosen in cboString, read by the caller after ShowDialog returns OK.
    Public ReadOnly Property InputText() As String
        Get
            Return cboString.Text
        End Get
    End Property
End Class
