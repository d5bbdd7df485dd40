''' <summary>
''' Shows a page setup dialog seeded from a TextControl's page size, orientation and margins, and
''' writes the user's choices back. It also decides whether an edited form may close. GetTxPaperSize
''' matches the document size against the printer's paper sizes. CheckFormSave reads the shared
''' FormModified flag and may save through FileHandler. It returns its answer and also stores it in
''' frmMDIChild26Q.ClosingOption.
''' </summary>
Public Class PageSetup
    Public Sub ShowDialog(ByVal tx As TXTextControl.TextControl)
        ' Only a strictly wider page counts as landscape, so a square page is treated as portrait.
        Dim Landscape As Boolean = tx.PageSize.Width > tx.PageSize.Height
        Dim ps As New PageSetupDialog
        Try
            ps.PageSettings = New System.Drawing.Printing.PageSettings
            ' GetTxPaperSize swaps a landscape size back to portrait order before matching;
            ' orientation is set separately on the next line.
            ps.PageSettings.PaperSize = GetTxPaperSize(tx.PageSize, Landscape)
            ps.PageSettings.Landscape = Landscape

            ' In a metric region each margin is multiplied by 2.54 and rounded by CInt, so a
            ' margin of 100 becomes 254; otherwise the values pass through unchanged.
            If Globalization.RegionInfo.CurrentRegion.IsMetric Then
                ps.PageSettings.Margins = New System.Drawing.Printing.Margins( _
                            CInt(tx.PageMargins.Left * 2.54), CInt(tx.PageMargins.Right * 2.54), CInt(tx.PageMargins.Top * 2.54), CInt(tx.PageMargins.Bottom * 2.54))
            Else
                ps.PageSettings.Margins = New System.Drawing.Printing.Margins( _
                            tx.PageMargins.Left, tx.PageMargins.Right, tx.PageMargins.Top, tx.PageMargins.Bottom)
            End If


            ' Nothing is written back unless the user presses OK.
            If ps.ShowDialog() = DialogResult.OK Then
                Landscape = ps.PageSettings.Landscape
                ' In landscape the paper's height becomes the page width, so PageSize again has
                ' width greater than height and the orientation test at the top still holds.
                If Landscape Then
                    tx.PageSize = New Size(ps.PageSettings.PaperSize.Height, ps.PageSettings.PaperSize.Width)
                Else
                    tx.PageSize = New Size(ps.PageSettings.PaperSize.Width, ps.PageSettings.PaperSize.Height)
                End If

                ' PageMargins takes left, top, right, bottom, while Printing.Margins takes left,
                ' right, top, bottom; the dialog's values are copied back unscaled.
                tx.PageMargins = New TXTextControl.PageMargins(ps.PageSettings.Margins.Left, ps.PageSettings.Margins.Top, ps.PageSettings.Margins.Right, ps.PageSettings.Margins.Bottom)
            End If

        Catch ex As Exception
            ' A failure after PageSize was assigned also lands here, so the page size can change
            ' while the margins keep their old values.
            MsgBox("Error setting page size or margins.")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the default printer's first paper size whose width and height both equal the
    ''' portrait-ordered size exactly; otherwise it returns a new size named Custom.
    ''' </summary>
    Private Function GetTxPaperSize(ByVal DocSize As Size, ByVal Landscape As Boolean) As System.Drawing.Printing.PaperSize
        Dim pd As New System.Drawing.Printing.PrintDocument

        If Landscape Then
            DocSize = New Size(DocSize.Height, DocSize.Width)
        End If

        For Each ps As System.Drawing.Printing.PaperSize In pd.PrinterSettings.PaperSizes
            ' Example: a landscape page of 1100 by 850 is compared as 850 wide by 1100 high, and a
            ' size off by one unit does not match.
            If Math.Abs(ps.Height - DocSize.Height) = 0 And _
                Math.Abs(ps.Width - DocSize.Width) = 0 Then
                Return ps
            End If
        Next
        Return New System.Drawing.Printing.PaperSize("Custom", DocSize.Width, DocSize.Height)

    End Function

    Public Shared Function CheckFormSave() As Integer

        ' Errors in later statements are skipped, so the Err check after saving is the only place
        ' a failure is reported.
        On Error Resume Next
        Dim ReturnValue As Integer
        ' With no pending changes there is no prompt, and No is returned.
        If FormModified = 1 Then
            ReturnValue = MsgBox("Do you want to save the changes you made to form?", MsgBoxStyle.YesNoCancel, "Income Tax Department Forms")
            If ReturnValue = MsgBoxResult.Yes Then
                FileHandler.FileSaveAs()
                ' Unsaved, as the save failed or its dialog was cancelled: the form stays open.
                If Err.Number <> 0 Then MsgBox(Err.Description)
                ' Yes is returned only when saving cleared FormModified.
                If FormModified = 1 Then ReturnValue = MsgBoxResult.Cancel
            ElseIf ReturnValue = MsgBoxResult.No Then
                ' No resets the main toolbar to its no-document state, while Cancel leaves the
                ' toolbar untouched.
                frmMDIParent.toolBar1.Buttons("btn_preview").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_print").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_cut").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_copy").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_paste").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_undo").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_redo").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_find").Enabled = False
                frmMDIParent.toolBar1.Buttons("btn_save").Visible = False
                frmMDIParent.toolBar1.Buttons("btnclose").Visible = False
                frmMDIParent.toolBar1.Buttons("btn_ActionPoint").Visible = False
                frmMDIParent.toolBar1.Buttons("btn_Guidance").Visible = False
                frmMDIParent.toolBar1.Buttons("btn_hf_default").Visible = False
                frmMDIParent.toolBar1.Buttons("btn_hf_firstpage").Visible = False
                frmMDIParent.toolBar1.Buttons("btn_hf_switch").Visible = False
                frmMDIParent.TxButtonBar1.Enabled = False
            End If
        Else
            ReturnValue = MsgBoxResult.No
        End If
        frmMDIChild26Q.ClosingOption = ReturnValue
        CheckFormSave = ReturnValue
    End Function
End Class
