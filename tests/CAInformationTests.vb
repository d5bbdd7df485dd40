Imports System.IO
Imports System.Xml

Public Class CAInformationTests
    Inherits MainWindowTest

    <Fact>
    Sub OkWritesTheThreeValuesAndKeepsTheRest()
        Dim XmlFile = Path.Combine(TX_Text_Control_Words.My.MyProject.Application.Info.DirectoryPath, "CAInfo.xml")
        ' A firm already in the file, written with an escaped ampersand, must come back unchanged
        ' after the save.
        File.WriteAllText(XmlFile, "<CAInfo><Firm>Kapoor &amp; Co</Firm><Name/><Designation/><Address/></CAInfo>")
        Main.mnuCAInformation.PerformClick()
        ' The menu makes the form an MDI child, so it is found among the children; Single fails if
        ' two are open.
        Dim Form = Main.MdiChildren.OfType(Of TX_Text_Control_Words.FrmCAInformation).Single()
        Form.txtName.Text = "A. Rao"
        Form.txtDesignation.Text = "Partner"
        Form.txtAddress.Text = "1 Ring Road"
        Form.Button1.PerformClick()
        Dim Saved As New XmlDocument
        Saved.Load(XmlFile)
        ' Joining each child's InnerText with bars checks the order and the values together, with
        ' &amp; read back as &.
        Assert.Equal("Kapoor & Co|A. Rao|Partner|1 Ring Road", String.Join("|", Saved.DocumentElement.ChildNodes.Cast(Of XmlNode).Select(Function(Node) Node.InnerText)))
    End Sub
End Class
