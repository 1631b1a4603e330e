<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaveOptions))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Add_ = New System.Windows.Forms.Button()
        Me.replace_ = New System.Windows.Forms.Button()
        Me.Cancel_ = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.Add_, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.replace_, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(27, 91)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(295, 33)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Add_
        '
        Me.Add_.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Add_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_.Location = New System.Drawing.Point(101, 3)
        Me.Add_.Name = "Add_"
        Me.Add_.Size = New System.Drawing.Size(92, 27)
        Me.Add_.TabIndex = 2
        Me.Add_.Text = "Add"
        '
        'replace_
        '
        Me.replace_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.replace_.Location = New System.Drawing.Point(3, 3)
        Me.replace_.Name = "replace_"
        Me.replace_.Size = New System.Drawing.Size(92, 27)
        Me.replace_.TabIndex = 0
        Me.replace_.Text = "Replace"
        '
        'Cancel_
        '
        Me.Cancel_.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_.Location = New System.Drawing.Point(199, 3)
        Me.Cancel_.Name = "Cancel_"
        Me.Cancel_.Size = New System.Drawing.Size(93, 27)
        Me.Cancel_.TabIndex = 1
        Me.Cancel_.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(31, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3)
        Me.Label1.Size = New System.Drawing.Size(184, 62)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.savePref
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Location = New System.Drawing.Point(216, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(106, 62)
        Me.Panel1.TabIndex = 3
        '
        'SaveOptions
        '
        Me.AcceptButton = Me.replace_
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Thistle
        Me.CancelButton = Me.Cancel_
        Me.ClientSize = New System.Drawing.Size(339, 141)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents replace_ As System.Windows.Forms.Button
    Friend WithEvents Cancel_ As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Add_ As System.Windows.Forms.Button
End Class
