''' <summary>
''' Declares no members here; the tests confirm a copy through its btnOK.
''' </summary>
Public Class FrmMessagebox
End Class
