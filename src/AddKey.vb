' Form that checks a typed key against one fixed value and, on a match, records that value in the
' license table through cn before closing.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb

Partial Public Class AddKey
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set by the caller before the button is clicked, since the insert runs on it.
    ''' </summary>
    Public cn As OleDbConnection

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cmd As OleDbCommand

        If Me.txtKey.Text <> "9869ie" Then
            MsgBox("Invalid key", vbOKOnly + vbInformation, "EVNEVIK")
        Else
            cmd = New OleDbCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "insert into license ([key]) values (""9869ie"")"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' Reached whether or not the insert succeeded.
            Me.Close()
        End If
    End Sub

End Class
