<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFindAndReplaceHtml
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labelHtmlToReplace = New System.Windows.Forms.Label
        Me.memoEditHtmlToReplace = New DevExpress.XtraEditors.TextEdit
        Me.labelReplaceBy = New System.Windows.Forms.Label
        Me.memoEditReplaceBy = New DevExpress.XtraEditors.TextEdit
        Me.checkEditActive = New DevExpress.XtraEditors.CheckEdit
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'labelHtmlToReplace
        '
        Me.labelHtmlToReplace.Location = New System.Drawing.Point(12, 12)
        Me.labelHtmlToReplace.Name = "labelHtmlToReplace"
        Me.labelHtmlToReplace.Size = New System.Drawing.Size(400, 16)
        Me.labelHtmlToReplace.Text = "HTML source to find:"
        '
        'memoEditHtmlToReplace
        '
        Me.memoEditHtmlToReplace.Location = New System.Drawing.Point(12, 32)
        Me.memoEditHtmlToReplace.Multiline = True
        Me.memoEditHtmlToReplace.Name = "memoEditHtmlToReplace"
        Me.memoEditHtmlToReplace.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.memoEditHtmlToReplace.Size = New System.Drawing.Size(400, 80)
        '
        'labelReplaceBy
        '
        Me.labelReplaceBy.Location = New System.Drawing.Point(12, 124)
        Me.labelReplaceBy.Name = "labelReplaceBy"
        Me.labelReplaceBy.Size = New System.Drawing.Size(400, 16)
        Me.labelReplaceBy.Text = "Replace by:"
        '
        'memoEditReplaceBy
        '
        Me.memoEditReplaceBy.Location = New System.Drawing.Point(12, 144)
        Me.memoEditReplaceBy.Multiline = True
        Me.memoEditReplaceBy.Name = "memoEditReplaceBy"
        Me.memoEditReplaceBy.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.memoEditReplaceBy.Size = New System.Drawing.Size(400, 80)
        '
        'checkEditActive
        '
        Me.checkEditActive.Location = New System.Drawing.Point(12, 234)
        Me.checkEditActive.Name = "checkEditActive"
        Me.checkEditActive.Properties.Caption = "Active"
        Me.checkEditActive.Size = New System.Drawing.Size(200, 20)
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(256, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(337, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        '
        'dlgFindAndReplaceHtml
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 299)
        Me.Controls.Add(Me.labelHtmlToReplace)
        Me.Controls.Add(Me.memoEditHtmlToReplace)
        Me.Controls.Add(Me.labelReplaceBy)
        Me.Controls.Add(Me.memoEditReplaceBy)
        Me.Controls.Add(Me.checkEditActive)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFindAndReplaceHtml"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Find and replace in the HTML source"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labelHtmlToReplace As System.Windows.Forms.Label
    Friend WithEvents memoEditHtmlToReplace As DevExpress.XtraEditors.TextEdit
    Friend WithEvents labelReplaceBy As System.Windows.Forms.Label
    Friend WithEvents memoEditReplaceBy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents checkEditActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
