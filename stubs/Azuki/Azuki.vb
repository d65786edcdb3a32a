' Stand-in for the Azuki editor component (Sgry.Azuki), which no registry serves and which draws
' through Windows APIs. It holds only the members that LordaRix calls. A multi-line TextBox does the
' editing (typing, paste, selection); the highlighter, ruler and mark settings are kept, not drawn.
Imports System.Collections.Generic
Imports System.Windows.Forms

Public Enum CharClass
    Notation
End Enum

Public Class SearchResult
    Public Sub New(begin As Integer, [end] As Integer)
        Me.Begin = begin
        Me.End = [end]
    End Sub

    Public ReadOnly Property Begin As Integer
    Public ReadOnly Property [End] As Integer
End Class

''' <summary>
''' The text of an AzukiControl. Indexes count characters of its Text; lines end at each LF.
''' </summary>
Public Class Document
    Private ReadOnly view As TextBox

    Friend Sub New(view As TextBox)
        Me.view = view
    End Sub

    Public ReadOnly Property CaretIndex As Integer
        Get
            Return view.SelectionStart
        End Get
    End Property

    ''' <summary>The first match that begins at startIndex or later, else Nothing.</summary>
    Public Function FindNext(text As String, startIndex As Integer) As SearchResult
        Dim i As Integer = view.Text.IndexOf(text, startIndex, StringComparison.Ordinal)
        Return If(i < 0, Nothing, New SearchResult(i, i + text.Length))
    End Function

    ''' <summary>The last match that ends at startIndex or before, else Nothing.</summary>
    Public Function FindPrev(text As String, startIndex As Integer) As SearchResult
        Dim i As Integer = view.Text.Substring(0, startIndex).LastIndexOf(text, StringComparison.Ordinal)
        Return If(i < 0, Nothing, New SearchResult(i, i + text.Length))
    End Function

    Public Sub GetLineColumnIndexFromCharIndex(charIndex As Integer, ByRef lineIndex As Integer, ByRef columnIndex As Integer)
        Dim head As String = view.Text.Substring(0, charIndex)
        lineIndex = head.Split(ChrW(10)).Length - 1
        columnIndex = charIndex - (head.LastIndexOf(ChrW(10)) + 1)
    End Sub

    Public Sub SetCaretIndex(lineIndex As Integer, columnIndex As Integer)
        Dim lineHead As Integer = 0
        For i As Integer = 1 To lineIndex
            lineHead = view.Text.IndexOf(ChrW(10), lineHead) + 1
        Next
        view.Select(lineHead + columnIndex, 0)
    End Sub

    ''' <summary>Replaces the selected text.</summary>
    Public Sub Replace(text As String)
        view.SelectedText = text
    End Sub
End Class

Namespace Highlighter
    Public Class KeywordHighlighter
        Public ReadOnly Property Keywords As New Dictionary(Of String, CharClass)

        Public Sub AddKeywordSet(keywords As String(), klass As CharClass)
            For Each word As String In keywords
                Me.Keywords(word) = klass
            Next
        End Sub
    End Class
End Namespace

Namespace WinForms
    Public Class AzukiControl
        Inherits TextBox

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            AcceptsTab = True
            WordWrap = False
            ScrollBars = ScrollBars.Both
            Document = New Document(Me)
        End Sub

        Public ReadOnly Property Document As Document
        Public Property Highlighter As Global.Sgry.Azuki.Highlighter.KeywordHighlighter
        Public Property ShowsHRuler As Boolean
        Public Property ShowsLineNumber As Boolean
        Public Property DrawsEofMark As Boolean
        Public Property DrawsEolCode As Boolean
        Public Property DrawsFullWidthSpace As Boolean
        Public Property DrawsSpace As Boolean
        Public Property DrawsTab As Boolean

        Public Function GetSelectedText() As String
            Return SelectedText
        End Function
    End Class
End Namespace
