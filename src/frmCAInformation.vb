' Loads a name, designation and address from CAInfo.xml in the application folder into text boxes,
' previews them on labels in a font the user picks, and saves edits back to the same file. The
' xmlDoc field is filled on Load and reused by the save handler, so Load must run before saving.
' Each lookup takes the first element with that name anywhere in the document.
Imports System.Xml

Public Class FrmCAInformation

    Dim xmlDoc As XmlDocument

    Private Sub FrmCAInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        xmlDoc = New XmlDocument
        ' With XmlResolver set to Nothing, the loader does not fetch external DTDs or entities.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(My.Application.Info.DirectoryPath & "\CAInfo.xml")

        ' SelectSingleNode returns Nothing when no element matches, so InnerText would throw; the
        ' file needs Name, Designation and Address elements.
        txtName.Text = xmlDoc.SelectSingleNode("//Name").InnerText
        txtDesignation.Text = xmlDoc.SelectSingleNode("//Designation").InnerText
        txtAddress.Text = xmlDoc.SelectSingleNode("//Address").InnerText

        Me.MdiParent = My.Forms.frmMDIParent
    End Sub

    Private Sub lnkLabelName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLabelName.LinkClicked
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Builds a new Font from the chosen one and its style, giving the label its own
            ' instance.
            Dim font As New Font(FontDialog1.Font, FontDialog1.Font.Style)
            lblName.Font = font
            lblName.Text = txtName.Text
        End If
    End Sub

    Private Sub lnkLabelDesg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLabelDesg.LinkClicked
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim font As New Font(FontDialog1.Font, FontDialog1.Font.Style)
            lblDesg.Font = font
            lblDesg.Text = txtDesignation.Text
        End If
    End Sub

    Private Sub lnkLabelAddress_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLabelAddress.LinkClicked
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim font As New Font(FontDialog1.Font, FontDialog1.Font.Style)
            lblAdd.Font = font
            lblAdd.Text = txtAddress.Text
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Index 1 is the second tab, where the labels show the current text box values in their
        ' existing fonts.
        If TabControl1.SelectedIndex = 1 Then
            lblName.Text = txtName.Text
            lblDesg.Text = txtDesignation.Text
            lblAdd.Text = txtAddress.Text
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        xmlDoc.SelectSingleNode("//Name").InnerText = txtName.Text
        xmlDoc.SelectSingleNode("//Designation").InnerText = txtDesignation.Text
        xmlDoc.SelectSingleNode("//Address").InnerText = txtAddress.Text

        ' Overwrites the file read on Load, so the edits appear the next time the form opens.
        xmlDoc.Save(My.Application.Info.DirectoryPath & "\CAInfo.xml")
    End Sub
End Class
