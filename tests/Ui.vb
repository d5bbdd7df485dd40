Imports System.Reflection
Imports TX_Text_Control_Words

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Tests on the main window as the program makes it (its default instance); it closes after each.
Public MustInherit Class MainWindowTest
    Implements IDisposable
    Protected Main As frmMDIParent = MainWindow()

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll(Main)
    End Sub
End Class

' A user's clicks and answers.
Module Ui
    Function MainWindow() As frmMDIParent
        Dim Main As frmMDIParent = TX_Text_Control_Words.My.MyProject.Forms.frmMDIParent
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ' Closes the main window unasked, and clears what an access point start left.
    Sub CloseAll(ByVal Main As frmMDIParent)
        FormModified = 0
        Main.Close()
        Main.Dispose()
        ToolbarHandler.LstFormInfo = Nothing
        ToolbarHandler.FormFileName = ""
    End Sub

    Sub Click(ByVal Main As frmMDIParent, ByVal Name As String)
        Dim OnButtonClick As MethodInfo = GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        OnButtonClick.Invoke(Main.toolBar1, {New ToolBarButtonClickEventArgs(Main.toolBar1.Buttons(Name))})
        Application.DoEvents()
    End Sub

    Function Document(ByVal Main As frmMDIParent) As frmMDIChild26Q
        Return CType(Main.ActiveMdiChild, frmMDIChild26Q)
    End Function

    ' Once a modal window opens, Answer hands it to Fill and then clicks its button of that text.
    Sub Answer(ByVal ButtonText As String, Optional ByVal Fill As Action(Of Form) = Nothing)
        Dim Clock As New Timer With {.Interval = 200}
        AddHandler Clock.Tick,
            Sub()
                For Each Open As Form In Application.OpenForms
                    Dim Found As Button = Buttons(Open).FirstOrDefault(Function(B) B.Text.Replace("&", "") = ButtonText)
                    If Found IsNot Nothing AndAlso Open.Modal Then
                        Clock.Stop()
                        If Fill IsNot Nothing Then Fill(Open)
                        Found.PerformClick()
                        Return
                    End If
                Next
            End Sub
        Clock.Start()
    End Sub

    Function Buttons(ByVal Parent As Control) As IEnumerable(Of Button)
        Return Parent.Controls.OfType(Of Button).Concat(Parent.Controls.Cast(Of Control).SelectMany(AddressOf Buttons))
    End Function
End Module
