' Stand-in for the outside ZENRATOR.Controls library, which can't be had here: a connection box with a
' Server and a Database text box behind ServerName and DatabaseName. See README.md.
Namespace ZENRATOR.Controls

    Public Class SQLConnectInfo
        Inherits UserControl

        Private ReadOnly txtServer As New TextBox
        Private ReadOnly txtDatabase As New TextBox

        Public Sub New()
            Dim lblServer As New Label With {.Text = "Server:", .Location = New Drawing.Point(0, 6), .AutoSize = True}
            Dim lblDatabase As New Label With {.Text = "Database:", .Location = New Drawing.Point(0, 36), .AutoSize = True}
            txtServer.Location = New Drawing.Point(70, 3)
            txtDatabase.Location = New Drawing.Point(70, 33)
            For Each box As TextBox In {txtServer, txtDatabase}
                box.Width = 170
                box.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            Next
            Controls.AddRange({lblServer, txtServer, lblDatabase, txtDatabase})
        End Sub

        Public Property ServerName As String
            Get
                Return txtServer.Text
            End Get
            Set(value As String)
                txtServer.Text = value
            End Set
        End Property

        Public Property DatabaseName As String
            Get
                Return txtDatabase.Text
            End Get
            Set(value As String)
                txtDatabase.Text = value
            End Set
        End Property

        Public Property AutoCompleteEnabled As Boolean

    End Class

End Namespace
