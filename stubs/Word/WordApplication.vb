' Stand-in for Microsoft Word, the host program that Main.PrintMe drives by late binding through
' CreateObject("word.application"). Word can't be had here: this window keeps the document that
' PrintMe types, text and paragraph breaks in their order, and shows it once made visible.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<ProgId("Word.Application")>
Public Class WordApplication
    Inherits Form

    Private ReadOnly Document As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Document - Word"
        Size = New Drawing.Size(500, 600)
        Controls.Add(Document)
    End Sub

    ' Word's application, its documents, its selection and the parent of all three are this one
    ' window here.
    Public ReadOnly Property Documents As WordApplication
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Selection As WordApplication
        Get
            Return Me
        End Get
    End Property

    Public Shadows ReadOnly Property Parent As WordApplication
        Get
            Return Me
        End Get
    End Property

    Public Sub Add()
        Document.Clear()
    End Sub

    Public Sub TypeText(ByVal text As String)
        Document.AppendText(text)
    End Sub

    Public Sub TypeParagraph()
        Document.AppendText(vbNewLine)
    End Sub
End Class
