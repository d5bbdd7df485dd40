' Stand-in for the TXTextControl word-processing control, which can't be had here.
' Only the members that the program calls: a RichTextBox with page size and margins,
' find, printing and header and footer parts.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace TXTextControl

    Public Enum HeaderFooterType
        None
        Header
        Footer
        FirstPageHeader
        FirstPageFooter
    End Enum

    Public Class PageMargins
        Public Left, Top, Right, Bottom As Integer

        Public Sub New(ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)
            Me.Left = Left
            Me.Top = Top
            Me.Right = Right
            Me.Bottom = Bottom
        End Sub
    End Class

    Public Class ButtonBar
        Inherits ToolStrip

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
        End Sub
    End Class

    Public Class TextControl
        Inherits RichTextBox

        ' Hundredths of an inch.
        Public PageSize As New Size(850, 1100)
        Public PageMargins As New PageMargins(100, 100, 100, 100)

        Private Parts As New Dictionary(Of HeaderFooterType, String)
        Private Part As HeaderFooterType = HeaderFooterType.None
        Private Switching As Boolean

        ' The part shown and edited; the others keep their content while the program runs.
        Public Property HeaderFooter() As HeaderFooterType
            Get
                Return Part
            End Get
            Set(ByVal value As HeaderFooterType)
                If value = Part Then Return
                ' Other parts live only in this dictionary, so SaveFile writes just the part shown
                ' and headers and footers are gone on reopening; TX Text Control keeps them in the
                ' saved document.
                Parts(Part) = Rtf
                Part = value
                Switching = True
                If Parts.ContainsKey(value) Then Rtf = Parts(value) Else Clear()
                ClearUndo()
                Switching = False
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not Switching Then MyBase.OnTextChanged(e)
        End Sub

        Public Overloads Sub Find()
            Dim What As String = Microsoft.VisualBasic.InputBox("Find what:", "Find")
            If What = "" Then Return
            Dim Found As Integer = Text.IndexOf(What, SelectionStart + SelectionLength, StringComparison.CurrentCultureIgnoreCase)
            If Found < 0 Then
                Microsoft.VisualBasic.MsgBox("""" & What & """ was not found.")
            Else
                [Select](Found, What.Length)
                Focus()
            End If
        End Sub

        Public Overloads Sub Print(ByVal DocumentName As String)
            Dim Dialog As New PrintDialog
            Dialog.Document = Pages(DocumentName)
            If Dialog.ShowDialog() = DialogResult.OK Then Dialog.Document.Print()
        End Sub

        Public Sub PrintPreview(ByVal DocumentName As String)
            Dim Dialog As New PrintPreviewDialog
            Dialog.Document = Pages(DocumentName)
            Dialog.ShowDialog()
        End Sub

        ' The text laid out on pages of PageSize within PageMargins, as many as it takes.
        Private Function Pages(ByVal DocumentName As String) As PrintDocument
            Dim Document As New PrintDocument
            Dim Rest As String = ""
            Document.DocumentName = DocumentName
            Document.DefaultPageSettings.PaperSize = New PaperSize("Custom", PageSize.Width, PageSize.Height)
            AddHandler Document.BeginPrint, Sub() Rest = Text
            AddHandler Document.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    Dim Fitted, Lines As Integer
                    ' In points (0.72 to the hundredth of an inch): Mono's printer Graphics places text in points.
                    e.Graphics.PageUnit = GraphicsUnit.Point
                    Dim Area As New RectangleF(PageMargins.Left * 0.72F, PageMargins.Top * 0.72F,
                        (PageSize.Width - PageMargins.Left - PageMargins.Right) * 0.72F, (PageSize.Height - PageMargins.Top - PageMargins.Bottom) * 0.72F)
                    ' Lays out the plain Text in the control's one Font, dropping all formatting
                    ' and the header and footer parts, which TX Text Control prints.
                    e.Graphics.MeasureString(Rest, Font, Area.Size, StringFormat.GenericTypographic, Fitted, Lines)
                    e.Graphics.DrawString(Rest.Substring(0, Fitted), Font, Brushes.Black, Area, StringFormat.GenericTypographic)
                    Rest = Rest.Substring(Fitted)
                    e.HasMorePages = Fitted > 0 AndAlso Rest.Length > 0
                End Sub
            Return Document
        End Function
    End Class
End Namespace
