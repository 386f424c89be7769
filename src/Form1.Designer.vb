<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ch1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CH16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MoveUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertAboveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteOverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteAboveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditChannelOrderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveUpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveDownToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertBlankAboveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteOverToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteAboveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditChannelOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertToCS700ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertToMD380ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.IDName, Me.Ch1, Me.CH2, Me.CH3, Me.CH4, Me.CH5, Me.CH6, Me.CH7, Me.CH8, Me.CH9, Me.CH10, Me.CH11, Me.CH12, Me.CH13, Me.CH14, Me.CH15, Me.CH16})
        Me.DataGridView1.Location = New System.Drawing.Point(0, 20)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(407, 542)
        Me.DataGridView1.TabIndex = 3
        '
        'No
        '
        Me.No.HeaderText = "No."
        Me.No.MaxInputLength = 4
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.No.Width = 40
        '
        'IDName
        '
        Me.IDName.HeaderText = "Zone Name"
        Me.IDName.MaxInputLength = 16
        Me.IDName.Name = "IDName"
        Me.IDName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IDName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.IDName.Width = 300
        '
        'Ch1
        '
        Me.Ch1.HeaderText = "CH1"
        Me.Ch1.Name = "Ch1"
        Me.Ch1.Visible = False
        '
        'CH2
        '
        Me.CH2.HeaderText = "CH2"
        Me.CH2.Name = "CH2"
        Me.CH2.Visible = False
        '
        'CH3
        '
        Me.CH3.HeaderText = "CH3"
        Me.CH3.Name = "CH3"
        Me.CH3.Visible = False
        '
        'CH4
        '
        Me.CH4.HeaderText = "CH4"
        Me.CH4.Name = "CH4"
        Me.CH4.Visible = False
        '
        'CH5
        '
        Me.CH5.HeaderText = "CH5"
        Me.CH5.Name = "CH5"
        Me.CH5.Visible = False
        '
        'CH6
        '
        Me.CH6.HeaderText = "CH6"
        Me.CH6.Name = "CH6"
        Me.CH6.Visible = False
        '
        'CH7
        '
        Me.CH7.HeaderText = "CH7"
        Me.CH7.Name = "CH7"
        Me.CH7.Visible = False
        '
        'CH8
        '
        Me.CH8.HeaderText = "CH8"
        Me.CH8.Name = "CH8"
        Me.CH8.Visible = False
        '
        'CH9
        '
        Me.CH9.HeaderText = "CH9"
        Me.CH9.Name = "CH9"
        Me.CH9.Visible = False
        '
        'CH10
        '
        Me.CH10.HeaderText = "CH10"
        Me.CH10.Name = "CH10"
        Me.CH10.Visible = False
        '
        'CH11
        '
        Me.CH11.HeaderText = "CH11"
        Me.CH11.Name = "CH11"
        Me.CH11.Visible = False
        '
        'CH12
        '
        Me.CH12.HeaderText = "CH12"
        Me.CH12.Name = "CH12"
        Me.CH12.Visible = False
        '
        'CH13
        '
        Me.CH13.HeaderText = "CH13"
        Me.CH13.Name = "CH13"
        Me.CH13.Visible = False
        '
        'CH14
        '
        Me.CH14.HeaderText = "CH14"
        Me.CH14.Name = "CH14"
        Me.CH14.Visible = False
        '
        'CH15
        '
        Me.CH15.HeaderText = "CH15"
        Me.CH15.Name = "CH15"
        Me.CH15.Visible = False
        '
        'CH16
        '
        Me.CH16.HeaderText = "CH16"
        Me.CH16.Name = "CH16"
        Me.CH16.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveUpToolStripMenuItem, Me.MoveDownToolStripMenuItem, Me.InsertAboveToolStripMenuItem, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteOverToolStripMenuItem, Me.PasteAboveToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.EditChannelOrderToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 202)
        '
        'MoveUpToolStripMenuItem
        '
        Me.MoveUpToolStripMenuItem.Name = "MoveUpToolStripMenuItem"
        Me.MoveUpToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.MoveUpToolStripMenuItem.Text = "Move Up"
        '
        'MoveDownToolStripMenuItem
        '
        Me.MoveDownToolStripMenuItem.Name = "MoveDownToolStripMenuItem"
        Me.MoveDownToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.MoveDownToolStripMenuItem.Text = "Move Down"
        '
        'InsertAboveToolStripMenuItem
        '
        Me.InsertAboveToolStripMenuItem.Name = "InsertAboveToolStripMenuItem"
        Me.InsertAboveToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.InsertAboveToolStripMenuItem.Text = "Insert Blank Above"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteOverToolStripMenuItem
        '
        Me.PasteOverToolStripMenuItem.Enabled = False
        Me.PasteOverToolStripMenuItem.Name = "PasteOverToolStripMenuItem"
        Me.PasteOverToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.PasteOverToolStripMenuItem.Text = "Paste Overwrite"
        '
        'PasteAboveToolStripMenuItem
        '
        Me.PasteAboveToolStripMenuItem.Enabled = False
        Me.PasteAboveToolStripMenuItem.Name = "PasteAboveToolStripMenuItem"
        Me.PasteAboveToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.PasteAboveToolStripMenuItem.Text = "Paste Insert Above"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'EditChannelOrderToolStripMenuItem1
        '
        Me.EditChannelOrderToolStripMenuItem1.Name = "EditChannelOrderToolStripMenuItem1"
        Me.EditChannelOrderToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.EditChannelOrderToolStripMenuItem1.Text = "Edit Channel Order"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "rdf"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Codeplug Files|*.rdt"
        Me.OpenFileDialog1.Title = "Open Codeplug File"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "rdt"
        Me.SaveFileDialog1.Filter = "Codeplug Files|*.rdt"
        Me.SaveFileDialog1.Title = "Save Codeplug File"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(407, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.OpenToolStripMenuItem.Text = "Open Codeplug"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save Codeplug as"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveUpToolStripMenuItem1, Me.MoveDownToolStripMenuItem1, Me.InsertBlankAboveToolStripMenuItem1, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteOverToolStripMenuItem1, Me.PasteAboveToolStripMenuItem1, Me.DeleteToolStripMenuItem1, Me.EditChannelOrderToolStripMenuItem, Me.ConvertToCS700ToolStripMenuItem, Me.ConvertToMD380ToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'MoveUpToolStripMenuItem1
        '
        Me.MoveUpToolStripMenuItem1.Name = "MoveUpToolStripMenuItem1"
        Me.MoveUpToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.MoveUpToolStripMenuItem1.Text = "Move Up"
        '
        'MoveDownToolStripMenuItem1
        '
        Me.MoveDownToolStripMenuItem1.Name = "MoveDownToolStripMenuItem1"
        Me.MoveDownToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.MoveDownToolStripMenuItem1.Text = "Move Down"
        '
        'InsertBlankAboveToolStripMenuItem1
        '
        Me.InsertBlankAboveToolStripMenuItem1.Name = "InsertBlankAboveToolStripMenuItem1"
        Me.InsertBlankAboveToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.InsertBlankAboveToolStripMenuItem1.Text = "Insert Blank Above"
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.CutToolStripMenuItem1.Text = "Cut"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteOverToolStripMenuItem1
        '
        Me.PasteOverToolStripMenuItem1.Enabled = False
        Me.PasteOverToolStripMenuItem1.Name = "PasteOverToolStripMenuItem1"
        Me.PasteOverToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.PasteOverToolStripMenuItem1.Text = "Paste Overwrite"
        '
        'PasteAboveToolStripMenuItem1
        '
        Me.PasteAboveToolStripMenuItem1.Enabled = False
        Me.PasteAboveToolStripMenuItem1.Name = "PasteAboveToolStripMenuItem1"
        Me.PasteAboveToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.PasteAboveToolStripMenuItem1.Text = "Paste Insert Above"
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.DeleteToolStripMenuItem1.Text = "Delete"
        '
        'EditChannelOrderToolStripMenuItem
        '
        Me.EditChannelOrderToolStripMenuItem.Name = "EditChannelOrderToolStripMenuItem"
        Me.EditChannelOrderToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.EditChannelOrderToolStripMenuItem.Text = "Edit Channel Order"
        '
        'ConvertToCS700ToolStripMenuItem
        '
        Me.ConvertToCS700ToolStripMenuItem.Enabled = False
        Me.ConvertToCS700ToolStripMenuItem.Name = "ConvertToCS700ToolStripMenuItem"
        Me.ConvertToCS700ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ConvertToCS700ToolStripMenuItem.Text = "Convert to CS700"
        Me.ConvertToCS700ToolStripMenuItem.Visible = False
        '
        'ConvertToMD380ToolStripMenuItem
        '
        Me.ConvertToMD380ToolStripMenuItem.Enabled = False
        Me.ConvertToMD380ToolStripMenuItem.Name = "ConvertToMD380ToolStripMenuItem"
        Me.ConvertToMD380ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ConvertToMD380ToolStripMenuItem.Text = "Convert to MD-380"
        Me.ConvertToMD380ToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.DefaultExt = "csv"
        Me.SaveFileDialog2.Filter = ".CSV Files|*.csv"
        Me.SaveFileDialog2.Title = "Export to .CSV File"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 562)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zone Manager"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MoveUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertAboveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteOverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteAboveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveUpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveDownToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertBlankAboveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteOverToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteAboveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ConvertToCS700ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertToMD380ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ch1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CH16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditChannelOrderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditChannelOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
