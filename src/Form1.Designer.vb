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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._movetoback = New System.Windows.Forms.ToolStripMenuItem
        Me._slideshow = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me._SaveAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me._options = New System.Windows.Forms.ToolStripMenuItem
        Me._Help = New System.Windows.Forms.ToolStripMenuItem
        Me._Close = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.RemindWait = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.ScrollLeft = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.scrollRight = New System.Windows.Forms.Button
        Me.vertAdj = New System.Windows.Forms.Button
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.move_left = New System.Windows.Forms.ToolStripMenuItem
        Me.move_right = New System.Windows.Forms.ToolStripMenuItem
        Me._display = New System.Windows.Forms.ToolStripMenuItem
        Me._slide_show = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me._save_all = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me._delete = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadDelay = New System.Windows.Forms.Timer(Me.components)
        Me.scrollT = New System.Windows.Forms.Timer(Me.components)
        Me.slideShowTime = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._movetoback, Me._slideshow, Me.ToolStripSeparator1, Me._SaveAll, Me.ToolStripSeparator5, Me._options, Me._Help, Me._Close})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 148)
        '
        '_movetoback
        '
        Me._movetoback.Name = "_movetoback"
        Me._movetoback.Size = New System.Drawing.Size(126, 22)
        Me._movetoback.Text = "Move To Back"
        '
        '_slideshow
        '
        Me._slideshow.Name = "_slideshow"
        Me._slideshow.Size = New System.Drawing.Size(126, 22)
        Me._slideshow.Text = "Slide Show..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(123, 6)
        '
        '_SaveAll
        '
        Me._SaveAll.Name = "_SaveAll"
        Me._SaveAll.Size = New System.Drawing.Size(126, 22)
        Me._SaveAll.Text = "Save All..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(123, 6)
        '
        '_options
        '
        Me._options.Name = "_options"
        Me._options.Size = New System.Drawing.Size(126, 22)
        Me._options.Text = "Options..."
        '
        '_Help
        '
        Me._Help.Name = "_Help"
        Me._Help.Size = New System.Drawing.Size(126, 22)
        Me._Help.Text = "Help"
        '
        '_Close
        '
        Me._Close.Name = "_Close"
        Me._Close.Size = New System.Drawing.Size(126, 22)
        Me._Close.Text = "Close"
        '
        'RemindWait
        '
        Me.RemindWait.Interval = 3000
        '
        'PictureBox1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox1, 3)
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.waiting
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(492, 301)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Double click to move window to back of screen")
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ScrollLeft, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.scrollRight, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.vertAdj, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(498, 360)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'ScrollLeft
        '
        Me.ScrollLeft.BackColor = System.Drawing.Color.Black
        Me.ScrollLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScrollLeft.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ScrollLeft.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScrollLeft.ForeColor = System.Drawing.Color.Plum
        Me.ScrollLeft.Location = New System.Drawing.Point(0, 324)
        Me.ScrollLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.ScrollLeft.Name = "ScrollLeft"
        Me.ScrollLeft.Size = New System.Drawing.Size(20, 36)
        Me.ScrollLeft.TabIndex = 3
        Me.ScrollLeft.Text = "◄"
        Me.ScrollLeft.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(20, 324)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(458, 36)
        Me.Panel1.TabIndex = 2
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(24, 30)
        Me.FlowLayoutPanel1.TabIndex = 1
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'scrollRight
        '
        Me.scrollRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollRight.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.scrollRight.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrollRight.ForeColor = System.Drawing.Color.Plum
        Me.scrollRight.Location = New System.Drawing.Point(478, 324)
        Me.scrollRight.Margin = New System.Windows.Forms.Padding(0)
        Me.scrollRight.Name = "scrollRight"
        Me.scrollRight.Size = New System.Drawing.Size(20, 36)
        Me.scrollRight.TabIndex = 4
        Me.scrollRight.Text = "►"
        Me.scrollRight.UseVisualStyleBackColor = True
        '
        'vertAdj
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.vertAdj, 3)
        Me.vertAdj.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.vertAdj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vertAdj.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.vertAdj.Location = New System.Drawing.Point(3, 317)
        Me.vertAdj.Name = "vertAdj"
        Me.vertAdj.Size = New System.Drawing.Size(492, 4)
        Me.vertAdj.TabIndex = 5
        Me.vertAdj.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.move_left, Me.move_right, Me._display, Me._slide_show, Me.ToolStripSeparator3, Me._save_all, Me.ToolStripSeparator4, Me._delete})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(124, 148)
        '
        'move_left
        '
        Me.move_left.Name = "move_left"
        Me.move_left.Size = New System.Drawing.Size(123, 22)
        Me.move_left.Text = "Move Left"
        '
        'move_right
        '
        Me.move_right.Name = "move_right"
        Me.move_right.Size = New System.Drawing.Size(123, 22)
        Me.move_right.Text = "Move Right"
        '
        '_display
        '
        Me._display.Name = "_display"
        Me._display.Size = New System.Drawing.Size(123, 22)
        Me._display.Text = "Display"
        '
        '_slide_show
        '
        Me._slide_show.Name = "_slide_show"
        Me._slide_show.Size = New System.Drawing.Size(123, 22)
        Me._slide_show.Text = "Slide Show..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(120, 6)
        '
        '_save_all
        '
        Me._save_all.Name = "_save_all"
        Me._save_all.Size = New System.Drawing.Size(123, 22)
        Me._save_all.Text = "Save All..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(120, 6)
        '
        '_delete
        '
        Me._delete.Name = "_delete"
        Me._delete.Size = New System.Drawing.Size(123, 22)
        Me._delete.Text = "Delete"
        '
        'LoadDelay
        '
        Me.LoadDelay.Interval = 400
        '
        'scrollT
        '
        Me.scrollT.Interval = 50
        '
        'slideShowTime
        '
        Me.slideShowTime.Interval = 5000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(498, 360)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Big Picture"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _SaveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RemindWait As System.Windows.Forms.Timer
    Friend WithEvents _Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents _movetoback As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents move_left As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents move_right As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _display As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadDelay As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ScrollLeft As System.Windows.Forms.Button
    Friend WithEvents scrollRight As System.Windows.Forms.Button
    Friend WithEvents scrollT As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _save_all As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _slideshow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _slide_show As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents slideShowTime As System.Windows.Forms.Timer
    Friend WithEvents _options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vertAdj As System.Windows.Forms.Button

End Class
