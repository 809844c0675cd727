<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucItemsSelector
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucItemsSelector))
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lbxSelectedFields = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnTrackDn = New DevExpress.XtraEditors.SimpleButton
        Me.btnTrackUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnUnSelectTrack = New DevExpress.XtraEditors.SimpleButton
        Me.btnSelectTrack = New DevExpress.XtraEditors.SimpleButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lbxAvailableFields = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.Panel4.SuspendLayout()
        CType(Me.lbxSelectedFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.lbxAvailableFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbxSelectedFields)
        Me.Panel4.Controls.Add(Me.LabelControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(184, 312)
        Me.Panel4.TabIndex = 5
        '
        'lbxSelectedFields
        '
        Me.lbxSelectedFields.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.lbxSelectedFields.Appearance.Options.UseBackColor = True
        Me.lbxSelectedFields.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lbxSelectedFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbxSelectedFields.Items.AddRange(New Object() {"Genre"})
        Me.lbxSelectedFields.Location = New System.Drawing.Point(0, 24)
        Me.lbxSelectedFields.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lbxSelectedFields.Name = "lbxSelectedFields"
        Me.lbxSelectedFields.Size = New System.Drawing.Size(184, 288)
        Me.lbxSelectedFields.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(184, 24)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Selected Fields"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnTrackDn)
        Me.Panel3.Controls.Add(Me.btnTrackUp)
        Me.Panel3.Controls.Add(Me.btnUnSelectTrack)
        Me.Panel3.Controls.Add(Me.btnSelectTrack)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(184, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(36, 312)
        Me.Panel3.TabIndex = 6
        '
        'btnTrackDn
        '
        Me.btnTrackDn.Image = Global.PMExplorer.My.Resources.Resources.down_grey
        Me.btnTrackDn.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTrackDn.Location = New System.Drawing.Point(7, 109)
        Me.btnTrackDn.LookAndFeel.SkinName = "The Asphalt World"
        Me.btnTrackDn.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTrackDn.Name = "btnTrackDn"
        Me.btnTrackDn.Size = New System.Drawing.Size(22, 22)
        Me.btnTrackDn.TabIndex = 3
        '
        'btnTrackUp
        '
        Me.btnTrackUp.Image = Global.PMExplorer.My.Resources.Resources.up_grey
        Me.btnTrackUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTrackUp.Location = New System.Drawing.Point(7, 81)
        Me.btnTrackUp.LookAndFeel.SkinName = "The Asphalt World"
        Me.btnTrackUp.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTrackUp.Name = "btnTrackUp"
        Me.btnTrackUp.Size = New System.Drawing.Size(22, 22)
        Me.btnTrackUp.TabIndex = 2
        '
        'btnUnSelectTrack
        '
        Me.btnUnSelectTrack.Image = CType(resources.GetObject("btnUnSelectTrack.Image"), System.Drawing.Image)
        Me.btnUnSelectTrack.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUnSelectTrack.Location = New System.Drawing.Point(7, 53)
        Me.btnUnSelectTrack.LookAndFeel.SkinName = "The Asphalt World"
        Me.btnUnSelectTrack.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnUnSelectTrack.Name = "btnUnSelectTrack"
        Me.btnUnSelectTrack.Size = New System.Drawing.Size(22, 22)
        Me.btnUnSelectTrack.TabIndex = 1
        '
        'btnSelectTrack
        '
        Me.btnSelectTrack.Image = Global.PMExplorer.My.Resources.Resources.left_grey
        Me.btnSelectTrack.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSelectTrack.Location = New System.Drawing.Point(7, 25)
        Me.btnSelectTrack.LookAndFeel.SkinName = "The Asphalt World"
        Me.btnSelectTrack.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSelectTrack.Name = "btnSelectTrack"
        Me.btnSelectTrack.Size = New System.Drawing.Size(22, 22)
        Me.btnSelectTrack.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbxAvailableFields)
        Me.Panel5.Controls.Add(Me.LabelControl2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(220, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(194, 312)
        Me.Panel5.TabIndex = 7
        '
        'lbxAvailableFields
        '
        Me.lbxAvailableFields.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.lbxAvailableFields.Appearance.Options.UseBackColor = True
        Me.lbxAvailableFields.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lbxAvailableFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbxAvailableFields.Items.AddRange(New Object() {"Album", "Artist"})
        Me.lbxAvailableFields.Location = New System.Drawing.Point(0, 24)
        Me.lbxAvailableFields.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lbxAvailableFields.Name = "lbxAvailableFields"
        Me.lbxAvailableFields.Size = New System.Drawing.Size(194, 288)
        Me.lbxAvailableFields.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.LookAndFeel.SkinName = "The Asphalt World"
        Me.LabelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(194, 24)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Available Fields"
        '
        'ucItemsSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "ucItemsSelector"
        Me.Size = New System.Drawing.Size(414, 312)
        Me.Panel4.ResumeLayout(False)
        CType(Me.lbxSelectedFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.lbxAvailableFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbxSelectedFields As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnTrackDn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTrackUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUnSelectTrack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSelectTrack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lbxAvailableFields As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl

End Class
