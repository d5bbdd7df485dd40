Imports System.IO
Imports TX_Text_Control_Words
Imports TXTextControl

Public Class DocumentWindowTests
    Inherits MainWindowTest

    <Fact>
    Sub SaveAndReopenKeepTheMainText()
        Click(Main, "btn_new")
        Dim Doc = Document(Main)
        Doc.tx.Text = "Main text"
        ' The header text typed next must not reach the file, because FileSave returns to the body
        ' before writing.
        Doc.HeaderAttributes()
        Doc.tx.Text = "Header text"
        Assert.Equal(1, FormModified)
        Dim Saved = Path.Combine(Path.GetTempPath(), "saved" & Environment.TickCount & ".rtf")
        ' Setting FileName by hand makes btn_save write at once, with no Save As dialog.
        Doc.FileName = Saved
        Click(Main, "btn_save")
        Assert.Equal(0, FormModified)
        ' The save cleared the flag, so closing asks nothing.
        Doc.Close()
        ' Set up before the click: its timer waits for the modal Open dialog and puts the path
        ' into its first empty ComboBox, taken as the file name box.
        Answer("Open", Sub(Dialog) Dialog.Controls.OfType(Of ComboBox).First(Function(Box) Box.Text = "").Text = Saved)
        Click(Main, "btn_open")
        Assert.Equal(Path.GetFileNameWithoutExtension(Saved), Document(Main).Text)
        Assert.Equal(Saved, Document(Main).FileName)
        ' TrimEnd because the loaded text can end with a line break.
        Assert.Equal("Main text", Document(Main).tx.Text.TrimEnd())
        ' A file opened from the toolbar gets the normal document buttons.
        Assert.True(Main.toolBar1.Buttons("btn_save").Visible)
    End Sub

    <Fact>
    Sub CutAndPasteMoveText()
        Click(Main, "btn_new")
        Dim Doc = Document(Main)
        Doc.tx.Text = "one two"
        ' Select(3, 4) takes " two" from "one two", leaving "one"; pasting at 0 gives " twoone".
        Doc.tx.Select(3, 4)
        Doc.Cut()
        Doc.tx.Select(0, 0)
        Doc.Paste()
        Assert.Equal(" twoone", Doc.tx.Text.TrimEnd())
    End Sub

    <Fact>
    Sub UndoAndRedoATypedChange()
        Click(Main, "btn_new")
        Dim Doc = Document(Main)
        ' The text goes in as one change through SelectedText, so one Undo removes it and one Redo
        ' brings it back.
        Doc.tx.SelectedText = "abc"
        Doc.Undo()
        Assert.Equal("", Doc.tx.Text)
        Doc.Redo()
        Assert.Equal("abc", Doc.tx.Text)
    End Sub

    <Fact>
    Sub HeaderAndFooterButtonsMoveBetweenTheParts()
        Click(Main, "btn_new")
        Dim tx = Document(Main).tx
        tx.Text = "Body"
        ' On the body the switch button changes nothing.
        Click(Main, "btn_hf_switch")
        Assert.Equal(HeaderFooterType.None, tx.HeaderFooter)
        Click(Main, "btn_hf")
        tx.Text = "Header"
        Click(Main, "btn_hf_switch")
        Assert.Equal(HeaderFooterType.Footer, tx.HeaderFooter)
        ' The footer starts empty; the body and header texts are kept aside, not shown.
        Assert.Equal("", tx.Text)
        tx.Text = "Footer"
        Click(Main, "btn_hf_firstpage")
        Assert.Equal(HeaderFooterType.FirstPageFooter, tx.HeaderFooter)
        Click(Main, "btn_hf_switch")
        Assert.Equal(HeaderFooterType.FirstPageHeader, tx.HeaderFooter)
        Click(Main, "btn_hf_default")
        Assert.Equal(HeaderFooterType.Header, tx.HeaderFooter)
        ' The header text survives moving through footer, first-page footer and first-page header.
        Assert.Equal("Header", tx.Text.TrimEnd())
        Click(Main, "btn_hf")
        ' btn_hf from a header part returns to the body with its text.
        Assert.Equal("Body", tx.Text.TrimEnd())
    End Sub

    <Fact>
    Sub ClosingAnUnmodifiedDocumentAsksNothing()
        Click(Main, "btn_new")
        Click(Main, "btnclose")
        ' With FormModified 0 the check answers No without a dialog; a dialog would wait here,
        ' since no Answer is set up.
        Assert.Equal(MsgBoxResult.No, CType(frmMDIChild26Q.ClosingOption, MsgBoxResult))
        Assert.Empty(Main.MdiChildren)
    End Sub

    <Fact>
    Sub CancelKeepsAChangedDocumentOpen()
        Click(Main, "btn_new")
        Document(Main).tx.Text = "changed"
        ' Cancel answers the save question, so FormClosing keeps the window.
        Answer("Cancel")
        Click(Main, "btnclose")
        Assert.Equal(MsgBoxResult.Cancel, CType(frmMDIChild26Q.ClosingOption, MsgBoxResult))
        Assert.Single(Main.MdiChildren)
    End Sub

    <Fact>
    Sub AFailedSaveOnClosingKeepsTheDocumentOpen()
        Click(Main, "btn_new")
        Document(Main).tx.Text = "changed"
        Dim Told = False
        ' The Yes answer sets up the Save answer, since the Save dialog opens only after Yes;
        ' /proc/failed.rtf cannot be written, so the save fails.
        Answer("Yes", Sub() Answer("Save", Sub(Dialog) Dialog.Controls.OfType(Of ComboBox).First(Function(Box) Box.Text = "").Text = "/proc/failed.rtf"))
        ' The OK message box is taken as the report of the failed save.
        Answer("OK", Sub() Told = True)
        Click(Main, "btnclose")
        Assert.True(Told)
        Assert.Single(Main.MdiChildren)
    End Sub

    <Fact>
    Sub PageSetupSetsPageSizeAndMargins()
        Click(Main, "btn_new")
        Dim tx = Document(Main).tx
        Answer("OK", Sub(Dialog)
                         Dialog.Controls.Find("textbox_left", True)(0).Text = "20"
                         CType(Dialog.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True
                     End Sub)
        Main.mnuPageSetup.PerformClick()
        ' Landscape swaps 850 by 1100 to 1100 by 850; the range 78 to 79 fits 20 millimetres in
        ' hundredths of an inch (78.74).
        Assert.Equal(New Drawing.Size(1100, 850), tx.PageSize)
        Assert.InRange(tx.PageMargins.Left, 78, 79)
    End Sub
End Class
