<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTrackFilter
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
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtTrackFilterTitle = New DevExpress.XtraEditors.LabelControl()
        Me.grpGenre = New DevExpress.XtraEditors.GroupControl()
        Me.leGenresFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.grpArtist = New DevExpress.XtraEditors.GroupControl()
        Me.leArtistFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.leAlbumFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.leYearFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.leAddedFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.leFormatFilter = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnClearFilters = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grpGenre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGenre.SuspendLayout()
        CType(Me.leGenresFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpArtist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpArtist.SuspendLayout()
        CType(Me.leArtistFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.leAlbumFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.leYearFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.leAddedFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.leFormatFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTrackFilterTitle
        '
        Me.txtTrackFilterTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer))
        Me.txtTrackFilterTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTrackFilterTitle.Appearance.ForeColor = System.Drawing.Color.White
        Me.txtTrackFilterTitle.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.txtTrackFilterTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTrackFilterTitle.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtTrackFilterTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.txtTrackFilterTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTrackFilterTitle.Location = New System.Drawing.Point(0, 0)
        Me.txtTrackFilterTitle.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.txtTrackFilterTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTrackFilterTitle.Name = "txtTrackFilterTitle"
        Me.txtTrackFilterTitle.Size = New System.Drawing.Size(260, 31)
        Me.txtTrackFilterTitle.TabIndex = 1
        Me.txtTrackFilterTitle.Text = "Track Filter"
        '
        'grpGenre
        '
        Me.grpGenre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGenre.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpGenre.AppearanceCaption.Options.UseFont = True
        Me.grpGenre.Controls.Add(Me.leGenresFilter)
        Me.grpGenre.Location = New System.Drawing.Point(4, 107)
        Me.grpGenre.Margin = New System.Windows.Forms.Padding(4)
        Me.grpGenre.Name = "grpGenre"
        Me.grpGenre.Size = New System.Drawing.Size(252, 62)
        Me.grpGenre.TabIndex = 5
        Me.grpGenre.Text = "Genre"
        '
        'leGenresFilter
        '
        Me.leGenresFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.leGenresFilter.Location = New System.Drawing.Point(5, 31)
        Me.leGenresFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.leGenresFilter.Name = "leGenresFilter"
        Me.leGenresFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, "Clear genre filter", Nothing, Nothing, True)})
        Me.leGenresFilter.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("genre", "Genre")})
        Me.leGenresFilter.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.leGenresFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.leGenresFilter.Properties.NullText = ""
        Me.leGenresFilter.Size = New System.Drawing.Size(240, 22)
        Me.leGenresFilter.TabIndex = 19
        '
        'grpArtist
        '
        Me.grpArtist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArtist.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpArtist.AppearanceCaption.Options.UseFont = True
        Me.grpArtist.Controls.Add(Me.leArtistFilter)
        Me.grpArtist.Location = New System.Drawing.Point(4, 38)
        Me.grpArtist.Margin = New System.Windows.Forms.Padding(4)
        Me.grpArtist.Name = "grpArtist"
        Me.grpArtist.Size = New System.Drawing.Size(252, 62)
        Me.grpArtist.TabIndex = 4
        Me.grpArtist.Text = "Artist"
        '
        'leArtistFilter
        '
        Me.leArtistFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.leArtistFilter.CausesValidation = False
        Me.leArtistFilter.Location = New System.Drawing.Point(5, 31)
        Me.leArtistFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.leArtistFilter.Name = "leArtistFilter"
        Me.leArtistFilter.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[True]
        Me.leArtistFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject6, "Clear artist filter", Nothing, Nothing, True)})
        Me.leArtistFilter.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("artist", 60, "Artist")})
        Me.leArtistFilter.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.leArtistFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.leArtistFilter.Properties.NullText = ""
        Me.leArtistFilter.Size = New System.Drawing.Size(240, 22)
        Me.leArtistFilter.TabIndex = 18
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.leAlbumFilter)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 176)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(252, 62)
        Me.GroupControl1.TabIndex = 6
        Me.GroupControl1.Text = "Album"
        '
        'leAlbumFilter
        '
        Me.leAlbumFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.leAlbumFilter.Location = New System.Drawing.Point(5, 31)
        Me.leAlbumFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.leAlbumFilter.Name = "leAlbumFilter"
        Me.leAlbumFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, "Clear genre filter", Nothing, Nothing, True)})
        Me.leAlbumFilter.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("album", "Album")})
        Me.leAlbumFilter.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.leAlbumFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.leAlbumFilter.Properties.NullText = ""
        Me.leAlbumFilter.Size = New System.Drawing.Size(240, 22)
        Me.leAlbumFilter.TabIndex = 19
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.leYearFilter)
        Me.GroupControl2.Location = New System.Drawing.Point(4, 245)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(252, 62)
        Me.GroupControl2.TabIndex = 7
        Me.GroupControl2.Text = "Year"
        '
        'leYearFilter
        '
        Me.leYearFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.leYearFilter.Location = New System.Drawing.Point(5, 31)
        Me.leYearFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.leYearFilter.Name = "leYearFilter"
        Me.leYearFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, "Clear genre filter", Nothing, Nothing, True)})
        Me.leYearFilter.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("year", "Year", 20, DevExpress.Utils.FormatType.Numeric, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("YearDesc", "Year")})
        Me.leYearFilter.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.leYearFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.leYearFilter.Properties.NullText = ""
        Me.leYearFilter.Size = New System.Drawing.Size(240, 22)
        Me.leYearFilter.TabIndex = 19
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.leAddedFilter)
        Me.GroupControl3.Location = New System.Drawing.Point(4, 314)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(252, 62)
        Me.GroupControl3.TabIndex = 8
        Me.GroupControl3.Text = "Added"
        '
        'leAddedFilter
        '
        Me.leAddedFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.leAddedFilter.Location = New System.Drawing.Point(5, 31)
        Me.leAddedFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.leAddedFilter.Name = "leAddedFilter"
        Me.leAddedFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, "Clear genre filter", Nothing, Nothing, True)})
        Me.leAddedFilter.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("date_added", "Added", 20, DevExpress.Utils.FormatType.DateTime, "d", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AddedDesc", "Added")})
        Me.leAddedFilter.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.leAddedFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.leAddedFilter.Properties.NullText = ""
        Me.leAddedFilter.Size = New System.Drawing.Size(240, 22)
        Me.leAddedFilter.TabIndex = 19
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.leFormatFilter)
        Me.GroupControl4.Location = New System.Drawing.Point(4, 383)
        Me.GroupControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(252, 62)
        Me.GroupControl4.TabIndex = 9
        Me.GroupControl4.Text = "Format"
        '
        'leFormatFilter
        '
        Me.leFormatFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.leFormatFilter.Location = New System.Drawing.Point(5, 31)
        Me.leFormatFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.leFormatFilter.Name = "leFormatFilter"
        Me.leFormatFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject10, "Clear genre filter", Nothing, Nothing, True)})
        Me.leFormatFilter.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("format", "Format")})
        Me.leFormatFilter.Properties.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.leFormatFilter.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.leFormatFilter.Properties.NullText = ""
        Me.leFormatFilter.Size = New System.Drawing.Size(240, 22)
        Me.leFormatFilter.TabIndex = 19
        '
        'btnClearFilters
        '
        Me.btnClearFilters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearFilters.Location = New System.Drawing.Point(4, 452)
        Me.btnClearFilters.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearFilters.Name = "btnClearFilters"
        Me.btnClearFilters.Size = New System.Drawing.Size(252, 105)
        Me.btnClearFilters.TabIndex = 10
        Me.btnClearFilters.Text = "Clear All Filters"
        '
        'ucTrackFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnClearFilters)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.grpGenre)
        Me.Controls.Add(Me.grpArtist)
        Me.Controls.Add(Me.txtTrackFilterTitle)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ucTrackFilter"
        Me.Size = New System.Drawing.Size(260, 561)
        CType(Me.grpGenre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGenre.ResumeLayout(False)
        CType(Me.leGenresFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpArtist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpArtist.ResumeLayout(False)
        CType(Me.leArtistFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.leAlbumFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.leYearFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.leAddedFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.leFormatFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTrackFilterTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grpGenre As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpArtist As DevExpress.XtraEditors.GroupControl
    Friend WithEvents leArtistFilter As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents leGenresFilter As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents leAlbumFilter As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents leYearFilter As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents leAddedFilter As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents leFormatFilter As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnClearFilters As DevExpress.XtraEditors.SimpleButton

End Class
