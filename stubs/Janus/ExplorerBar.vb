' Stand-in for the ExplorerBar control of the Janus suite, which no registry serves. It shows each
' group's text over its items and raises ItemClick when an item is clicked; only the members
' that Main calls are here.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Global.Janus.Windows.ExplorerBar

    Public Class ExplorerBar
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Public ReadOnly Groups As New List(Of ExplorerBarGroup)
        Public ReadOnly ItemsFormatStyle As New FormatStyle

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs)

        Public Sub New()
            FlowDirection = FlowDirection.TopDown
            WrapContents = False
            BackColor = Drawing.Color.LightSteelBlue
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' The groups are complete once the designer ends its initialisation.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each group As ExplorerBarGroup In Groups
                Controls.Add(New Label With {.Text = group.Text, .Font = New Drawing.Font(Font, Drawing.FontStyle.Bold), .AutoSize = True})
                For Each item As ExplorerBarItem In group.Items
                    Dim button As New Button With {.Text = item.Text, .FlatStyle = FlatStyle.Flat, .AutoSize = True}
                    button.FlatAppearance.BorderSize = 0
                    AddHandler button.Click, Sub() RaiseEvent ItemClick(Me, New ItemEventArgs With {.Item = item})
                    Controls.Add(button)
                Next
            Next
        End Sub
    End Class

    Public Class ExplorerBarGroup
        Public Key As String
        Public Text As String
        Public ReadOnly Items As New List(Of ExplorerBarItem)
    End Class

    Public Class ExplorerBarItem
        Public Key As String
        Public Text As String
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Item As ExplorerBarItem
    End Class

    Public Class FormatStyle
        Public Blend As Single
    End Class

End Namespace
