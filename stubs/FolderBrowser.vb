' Stand-in for the FolderBrowser of Gestaltech.Windows.Forms, an outside library that no
' registry serves: only the members that Form1 calls, handing on to Windows Forms' own
' folder dialog.
Namespace Global.Gestaltech.Windows.Forms
    Public Class FolderBrowser
        Private dialog As New System.Windows.Forms.FolderBrowserDialog

        Public Property Title() As String
            Get
                Return dialog.Description
            End Get
            Set(ByVal value As String)
                dialog.Description = value
            End Set
        End Property

        Public ReadOnly Property SelectedPath() As String
            Get
                Return dialog.SelectedPath
            End Get
        End Property

        Public Function ShowDialog() As System.Windows.Forms.DialogResult
            Return dialog.ShowDialog()
        End Function
    End Class
End Namespace
