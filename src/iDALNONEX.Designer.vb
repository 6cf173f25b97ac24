<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class iDALNONEX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(iDALNONEX))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.CbSort = New System.Windows.Forms.ComboBox
        Me.iIn = New System.Windows.Forms.ListView
        Me.AllI = New System.Windows.Forms.CheckBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.SearchLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.sString = New RalnoNia.TSTB
        Me.SearchMenu = New System.Windows.Forms.ToolStripDropDownButton
        Me.sInstance = New System.Windows.Forms.ToolStripMenuItem
        Me.sNumber = New System.Windows.Forms.ToolStripMenuItem
        Me.NextItem = New System.Windows.Forms.ToolStripSplitButton
        Me.SaveLoad = New System.Windows.Forms.ToolStripDropDownButton
        Me.Save = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadTxt = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.LoadGif = New System.Windows.Forms.PictureBox
        Me.AllLeft = New System.Windows.Forms.Button
        Me.OneLeft = New System.Windows.Forms.Button
        Me.AllRight = New System.Windows.Forms.Button
        Me.OneRight = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnApply = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.iOut = New RalnoNia.iList.LVM
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.StatusStrip1.SuspendLayout()
        CType(Me.LoadGif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "CATIAPart.ico")
        Me.ImageList1.Images.SetKeyName(1, "I_Product.ico")
        Me.ImageList1.Images.SetKeyName(2, "I_SubProduct.ico")
        Me.ImageList1.Images.SetKeyName(3, "I_BrokenDocumentLink.bmp")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'CbSort
        '
        Me.CbSort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.CbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CbSort.FormattingEnabled = True
        Me.CbSort.Items.AddRange(New Object() {"N", "A", "D"})
        Me.CbSort.Location = New System.Drawing.Point(361, 295)
        Me.CbSort.Name = "CbSort"
        Me.CbSort.Size = New System.Drawing.Size(37, 21)
        Me.CbSort.TabIndex = 55
        '
        'iIn
        '
        Me.iIn.AutoArrange = False
        Me.iIn.FullRowSelect = True
        Me.iIn.GridLines = True
        Me.iIn.Location = New System.Drawing.Point(0, 1)
        Me.iIn.Name = "iIn"
        Me.iIn.SmallImageList = Me.ImageList1
        Me.iIn.Size = New System.Drawing.Size(228, 292)
        Me.iIn.TabIndex = 53
        Me.iIn.UseCompatibleStateImageBehavior = False
        Me.iIn.View = System.Windows.Forms.View.Details
        '
        'AllI
        '
        Me.AllI.AutoSize = True
        Me.AllI.Location = New System.Drawing.Point(264, 297)
        Me.AllI.Name = "AllI"
        Me.AllI.Size = New System.Drawing.Size(86, 17)
        Me.AllI.TabIndex = 52
        Me.AllI.Text = "All Instances"
        Me.AllI.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchLabel, Me.sString, Me.SearchMenu, Me.NextItem, Me.SaveLoad, Me.SpeedLabel, Me.StatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 323)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(496, 22)
        Me.StatusStrip1.TabIndex = 57
        Me.StatusStrip1.Text = "StatusStrip2"
        '
        'SearchLabel
        '
        Me.SearchLabel.Name = "SearchLabel"
        Me.SearchLabel.Size = New System.Drawing.Size(105, 17)
        Me.SearchLabel.Text = "Search by instance :"
        '
        'sString
        '
        Me.sString.AutoSize = False
        Me.sString.AutoToolTip = True
        Me.sString.Name = "sString"
        Me.sString.Size = New System.Drawing.Size(100, 20)
        Me.sString.Text = "Search..."
        Me.sString.ToolTipText = "Insert string to search for"
        '
        'SearchMenu
        '
        Me.SearchMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SearchMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sInstance, Me.sNumber})
        Me.SearchMenu.Image = My.Resources.Resources.TheEye
        Me.SearchMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchMenu.Name = "SearchMenu"
        Me.SearchMenu.Size = New System.Drawing.Size(29, 20)
        Me.SearchMenu.Text = "ToolStripDropDownButton1"
        Me.SearchMenu.ToolTipText = "Select search criteria"
        '
        'sInstance
        '
        Me.sInstance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.sInstance.Checked = True
        Me.sInstance.CheckOnClick = True
        Me.sInstance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sInstance.Image = My.Resources.Resources.Search16_1
        Me.sInstance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.sInstance.Name = "sInstance"
        Me.sInstance.Size = New System.Drawing.Size(176, 22)
        Me.sInstance.Text = "Search by instance"
        Me.sInstance.ToolTipText = "Search in left list by instance name"
        '
        'sNumber
        '
        Me.sNumber.AutoToolTip = True
        Me.sNumber.CheckOnClick = True
        Me.sNumber.Image = My.Resources.Resources.Find
        Me.sNumber.Name = "sNumber"
        Me.sNumber.Size = New System.Drawing.Size(176, 22)
        Me.sNumber.Text = "Search by number"
        Me.sNumber.ToolTipText = "Search in left list by number"
        '
        'NextItem
        '
        Me.NextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NextItem.Image = CType(resources.GetObject("NextItem.Image"), System.Drawing.Image)
        Me.NextItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NextItem.Name = "NextItem"
        Me.NextItem.Size = New System.Drawing.Size(32, 20)
        Me.NextItem.Text = "ToolStripSplitButton1"
        Me.NextItem.ToolTipText = "Search next item"
        '
        'SaveLoad
        '
        Me.SaveLoad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save, Me.LoadTxt})
        Me.SaveLoad.Image = My.Resources.Resources.Apply
        Me.SaveLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveLoad.Name = "SaveLoad"
        Me.SaveLoad.Size = New System.Drawing.Size(29, 20)
        Me.SaveLoad.Text = "ToolStripDropDownButton1"
        Me.SaveLoad.ToolTipText = "Save/Load in/from txt file"
        '
        'Save
        '
        Me.Save.Image = My.Resources.Resources.save
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(152, 22)
        Me.Save.Text = "Save"
        Me.Save.ToolTipText = "Save items in txt file"
        '
        'LoadTxt
        '
        Me.LoadTxt.Image = My.Resources.Resources.TimeMachine
        Me.LoadTxt.Name = "LoadTxt"
        Me.LoadTxt.Size = New System.Drawing.Size(152, 22)
        Me.LoadTxt.Text = "Load"
        Me.LoadTxt.ToolTipText = "Load items from txt file"
        '
        'SpeedLabel
        '
        Me.SpeedLabel.ForeColor = System.Drawing.Color.Blue
        Me.SpeedLabel.Name = "SpeedLabel"
        Me.SpeedLabel.Size = New System.Drawing.Size(37, 17)
        Me.SpeedLabel.Text = "Speed"
        '
        'StatusLabel
        '
        Me.StatusLabel.ForeColor = System.Drawing.Color.Navy
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(38, 17)
        Me.StatusLabel.Text = "Ready"
        '
        'LoadGif
        '
        Me.LoadGif.Image = My.Resources.Resources.loading10
        Me.LoadGif.Location = New System.Drawing.Point(466, 295)
        Me.LoadGif.Name = "LoadGif"
        Me.LoadGif.Size = New System.Drawing.Size(26, 26)
        Me.LoadGif.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LoadGif.TabIndex = 56
        Me.LoadGif.TabStop = False
        '
        'AllLeft
        '
        Me.AllLeft.BackColor = System.Drawing.Color.Transparent
        Me.AllLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AllLeft.Image = My.Resources.Resources.FastForward1
        Me.AllLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AllLeft.Location = New System.Drawing.Point(232, 97)
        Me.AllLeft.Name = "AllLeft"
        Me.AllLeft.Size = New System.Drawing.Size(26, 26)
        Me.AllLeft.TabIndex = 51
        Me.AllLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AllLeft.UseVisualStyleBackColor = False
        '
        'OneLeft
        '
        Me.OneLeft.BackColor = System.Drawing.Color.Transparent
        Me.OneLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OneLeft.Image = My.Resources.Resources.play1
        Me.OneLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OneLeft.Location = New System.Drawing.Point(232, 65)
        Me.OneLeft.Name = "OneLeft"
        Me.OneLeft.Size = New System.Drawing.Size(26, 26)
        Me.OneLeft.TabIndex = 50
        Me.OneLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OneLeft.UseVisualStyleBackColor = False
        '
        'AllRight
        '
        Me.AllRight.BackColor = System.Drawing.Color.Transparent
        Me.AllRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AllRight.Image = My.Resources.Resources.FastForward
        Me.AllRight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AllRight.Location = New System.Drawing.Point(232, 33)
        Me.AllRight.Name = "AllRight"
        Me.AllRight.Size = New System.Drawing.Size(26, 26)
        Me.AllRight.TabIndex = 49
        Me.AllRight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AllRight.UseVisualStyleBackColor = False
        '
        'OneRight
        '
        Me.OneRight.BackColor = System.Drawing.Color.Transparent
        Me.OneRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OneRight.Image = My.Resources.Resources.play
        Me.OneRight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OneRight.Location = New System.Drawing.Point(232, 1)
        Me.OneRight.Name = "OneRight"
        Me.OneRight.Size = New System.Drawing.Size(26, 26)
        Me.OneRight.TabIndex = 48
        Me.OneRight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OneRight.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.Transparent
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(156, 295)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(72, 24)
        Me.BtnCancel.TabIndex = 47
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnApply
        '
        Me.BtnApply.BackColor = System.Drawing.Color.Transparent
        Me.BtnApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnApply.Image = CType(resources.GetObject("BtnApply.Image"), System.Drawing.Image)
        Me.BtnApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnApply.Location = New System.Drawing.Point(78, 295)
        Me.BtnApply.Name = "BtnApply"
        Me.BtnApply.Size = New System.Drawing.Size(72, 24)
        Me.BtnApply.TabIndex = 46
        Me.BtnApply.Text = "Apply"
        Me.BtnApply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnApply.UseVisualStyleBackColor = False
        '
        'BtnOK
        '
        Me.BtnOK.BackColor = System.Drawing.Color.Transparent
        Me.BtnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOK.Image = CType(resources.GetObject("BtnOK.Image"), System.Drawing.Image)
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOK.Location = New System.Drawing.Point(0, 295)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 24)
        Me.BtnOK.TabIndex = 45
        Me.BtnOK.Text = "OK"
        Me.BtnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'iOut
        '
        Me.iOut.AllowDrop = True
        Me.iOut.FullRowSelect = True
        Me.iOut.GridLines = True
        Me.iOut.LineAfter = -1
        Me.iOut.LineBefore = -1
        Me.iOut.Location = New System.Drawing.Point(264, 1)
        Me.iOut.MultiSelect = False
        Me.iOut.Name = "iOut"
        Me.iOut.SmallImageList = Me.ImageList1
        Me.iOut.Size = New System.Drawing.Size(228, 292)
        Me.iOut.TabIndex = 54
        Me.iOut.UseCompatibleStateImageBehavior = False
        Me.iOut.View = System.Windows.Forms.View.Details
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'iDALNONEX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(496, 345)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LoadGif)
        Me.Controls.Add(Me.CbSort)
        Me.Controls.Add(Me.iOut)
        Me.Controls.Add(Me.iIn)
        Me.Controls.Add(Me.AllI)
        Me.Controls.Add(Me.AllLeft)
        Me.Controls.Add(Me.OneLeft)
        Me.Controls.Add(Me.AllRight)
        Me.Controls.Add(Me.OneRight)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnApply)
        Me.Controls.Add(Me.BtnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(504, 372)
        Me.Name = "iDALNONEX"
        Me.Text = "DALNONEX Reorder Components"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.LoadGif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LoadGif As System.Windows.Forms.PictureBox
    Friend WithEvents CbSort As System.Windows.Forms.ComboBox
    Friend WithEvents iOut As RalnoNia.iList.LVM
    Friend WithEvents iIn As System.Windows.Forms.ListView
    Friend WithEvents AllI As System.Windows.Forms.CheckBox
    Friend WithEvents AllLeft As System.Windows.Forms.Button
    Friend WithEvents OneLeft As System.Windows.Forms.Button
    Friend WithEvents AllRight As System.Windows.Forms.Button
    Friend WithEvents OneRight As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnApply As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SpeedLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SearchLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SearchMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NextItem As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents sInstance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveLoad As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sString As RalnoNia.TSTB
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
