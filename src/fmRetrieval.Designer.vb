<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmRetrieval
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtTrack = New DevExpress.XtraEditors.LabelControl
        Me.txtDestFilename = New DevExpress.XtraEditors.LabelControl
        Me.txtRemaining = New DevExpress.XtraEditors.LabelControl
        Me.ProgressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel
        Me.MyProgressBar = New DevExpress.XtraEditors.ProgressBarControl
        Me.txtSourceFilename = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtRetrieved = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtSkipped = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        CType(Me.MyProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(348, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 72)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Current Track"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 110)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Copying To"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 129)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Tracks Remaining"
        '
        'txtTrack
        '
        Me.txtTrack.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtTrack.Location = New System.Drawing.Point(104, 72)
        Me.txtTrack.Name = "txtTrack"
        Me.txtTrack.Size = New System.Drawing.Size(319, 13)
        Me.txtTrack.TabIndex = 4
        Me.txtTrack.Text = "< Track Title >"
        '
        'txtDestFilename
        '
        Me.txtDestFilename.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtDestFilename.Location = New System.Drawing.Point(104, 110)
        Me.txtDestFilename.Name = "txtDestFilename"
        Me.txtDestFilename.Size = New System.Drawing.Size(319, 13)
        Me.txtDestFilename.TabIndex = 5
        Me.txtDestFilename.Text = "< Destination File >"
        '
        'txtRemaining
        '
        Me.txtRemaining.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtRemaining.Location = New System.Drawing.Point(104, 129)
        Me.txtRemaining.Name = "txtRemaining"
        Me.txtRemaining.Size = New System.Drawing.Size(76, 13)
        Me.txtRemaining.TabIndex = 6
        Me.txtRemaining.Text = "< Count >"
        '
        'ProgressPanel1
        '
        Me.ProgressPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressPanel1.Appearance.Options.UseBackColor = True
        Me.ProgressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ProgressPanel1.AppearanceCaption.Options.UseFont = True
        Me.ProgressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ProgressPanel1.AppearanceDescription.Options.UseFont = True
        Me.ProgressPanel1.Description = "Retrieving ..."
        Me.ProgressPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProgressPanel1.Location = New System.Drawing.Point(0, 0)
        Me.ProgressPanel1.Name = "ProgressPanel1"
        Me.ProgressPanel1.Size = New System.Drawing.Size(435, 66)
        Me.ProgressPanel1.TabIndex = 7
        Me.ProgressPanel1.Text = "ProgressPanel1"
        '
        'MyProgressBar
        '
        Me.MyProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyProgressBar.EditValue = 50
        Me.MyProgressBar.Location = New System.Drawing.Point(12, 157)
        Me.MyProgressBar.Name = "MyProgressBar"
        Me.MyProgressBar.Size = New System.Drawing.Size(411, 30)
        Me.MyProgressBar.TabIndex = 8
        '
        'txtSourceFilename
        '
        Me.txtSourceFilename.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtSourceFilename.Location = New System.Drawing.Point(104, 91)
        Me.txtSourceFilename.Name = "txtSourceFilename"
        Me.txtSourceFilename.Size = New System.Drawing.Size(319, 13)
        Me.txtSourceFilename.TabIndex = 10
        Me.txtSourceFilename.Text = "< Source File >"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 91)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Retrieving"
        '
        'txtRetrieved
        '
        Me.txtRetrieved.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtRetrieved.Location = New System.Drawing.Point(239, 129)
        Me.txtRetrieved.Name = "txtRetrieved"
        Me.txtRetrieved.Size = New System.Drawing.Size(72, 13)
        Me.txtRetrieved.TabIndex = 12
        Me.txtRetrieved.Text = "< Count >"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(186, 129)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Retrieved"
        '
        'txtSkipped
        '
        Me.txtSkipped.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtSkipped.Location = New System.Drawing.Point(362, 129)
        Me.txtSkipped.Name = "txtSkipped"
        Me.txtSkipped.Size = New System.Drawing.Size(60, 13)
        Me.txtSkipped.TabIndex = 14
        Me.txtSkipped.Text = "< Count >"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(319, 129)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl8.TabIndex = 13
        Me.LabelControl8.Text = "Skipped"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(180, 199)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        Me.btnClose.Visible = False
        '
        'fmRetrieval
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 234)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtSkipped)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtRetrieved)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.txtSourceFilename)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.MyProgressBar)
        Me.Controls.Add(Me.ProgressPanel1)
        Me.Controls.Add(Me.txtRemaining)
        Me.Controls.Add(Me.txtDestFilename)
        Me.Controls.Add(Me.txtTrack)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fmRetrieval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieving Tracks From Pacemaker"
        CType(Me.MyProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTrack As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDestFilename As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemaining As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ProgressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents MyProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents txtSourceFilename As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRetrieved As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSkipped As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
