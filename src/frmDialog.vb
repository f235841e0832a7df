''' <summary>
''' A Yes/No question: set Message, then ShowDialog returns DialogResult.Yes or DialogResult.No.
''' </summary>
Public Class frmDialog

    Public Property Message As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property

End Class
