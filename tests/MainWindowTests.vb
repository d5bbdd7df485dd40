Imports System.IO
Imports TX_Text_Control_Words

Public Class MainWindowTests
    Inherits MainWindowTest

    <Fact>
    Sub NewOpensAnUntitledDocumentAndEnablesItsButtons()
        ' With no document open, save is hidden, not just disabled.
        Assert.False(Main.toolBar1.Buttons("btn_save").Visible)
        Click(Main, "btn_new")
        Assert.Equal("Untitled", Document(Main).Text)
        Assert.True(Main.toolBar1.Buttons("btn_save").Visible)
        Assert.True(Main.toolBar1.Buttons("btn_find").Enabled)
        Assert.True(Main.toolBar1.Buttons("btn_hf_default").Enabled)
        ' The TX button bar is enabled along with the document buttons.
        Assert.True(Main.TxButtonBar1.Enabled)
    End Sub

    <Fact>
    Sub ButtonsAfterSeparatorsReachTheirCases()
        Click(Main, "btn_new")
        Document(Main).tx.Text = "keep cut"
        Document(Main).tx.Select(4, 4)
        ' btn_cut and btn_hf sit after separators; they reach their actions only because the index
        ' skips separators. Cutting " cut" from "keep cut" leaves "keep".
        Click(Main, "btn_cut")
        Assert.Equal("keep", Document(Main).tx.Text)
        Click(Main, "btn_hf")
        Assert.Equal(TXTextControl.HeaderFooterType.Header, Document(Main).tx.HeaderFooter)
        ' Cleared so that closing asks nothing.
        FormModified = 0
        Click(Main, "btnclose")
        Assert.Empty(Main.MdiChildren)
    End Sub

    <Fact>
    Sub LastDocumentClosingDisablesTheDocumentButtons()
        Click(Main, "btn_new")
        Click(Main, "btn_new")
        Document(Main).Close()
        ' One of two windows closed: the document buttons stay on.
        Assert.True(Main.toolBar1.Buttons("btn_save").Visible)
        Document(Main).Close()
        Assert.False(Main.toolBar1.Buttons("btn_save").Visible)
        Assert.False(Main.toolBar1.Buttons("btn_print").Enabled)
        Assert.False(Main.toolBar1.Buttons("btn_hf").Enabled)
        Assert.False(Main.TxButtonBar1.Enabled)
        ' Open stays usable with no document.
        Assert.True(Main.toolBar1.Buttons("btn_open").Enabled)
    End Sub

    <Fact>
    Sub AccessPointStartOpensTheFormWithItsNotes()
        Dim Folder = Path.Combine(Path.GetTempPath(), "accesspoint" & Environment.TickCount)
        Directory.CreateDirectory(Path.Combine(Folder, "guide"))
        Dim Rtf As New RichTextBox With {.Text = "Form 26Q"}
        Rtf.SaveFile(Path.Combine(Folder, "form26q.rtf"))
        ExtractionTests.WriteZip(Path.Combine(Folder, "action.Zip"), "ap26q.cmp", "<p>Deduct tax</p>")
        File.WriteAllText(Path.Combine(Folder, "guide", "gn26q.htm"), "<p>Guidance</p>")
        Dim Win = Folder.Replace("/", "\")
        ' The old main window goes before LstFormInfo is set, so the new instance's Load takes the
        ' access point path.
        CloseAll(Main)
        ToolbarHandler.LstFormInfo = {Win & "\form26q.rtf", Win & "\action\ap26q.htm", Win & "\guide\gn26q.htm"}
        Main = MainWindow()
        ' The action point page came out of action.Zip during Load.
        Assert.Equal("<p>Deduct tax</p>", File.ReadAllText(Path.Combine(Folder, "action", "ap26q.htm")))
        Assert.Equal("form26q", Document(Main).Text)
        Assert.Equal("Form 26Q", Document(Main).tx.Text.TrimEnd())
        Assert.True(Main.toolBar1.Buttons("btn_ActionPoint").Visible)
        Assert.True(Main.toolBar1.Buttons("btn_Guidance").Visible)
        Click(Main, "btn_Guidance")
        ' The guidance window deletes its page from disk once shown.
        Assert.False(File.Exists(Path.Combine(Folder, "guide", "gn26q.htm")))
        ' Nothing was changed, so closing asks nothing and the window goes.
        Click(Main, "btnclose")
        Assert.Empty(Main.MdiChildren)
    End Sub
End Class
