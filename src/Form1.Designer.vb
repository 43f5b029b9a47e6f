<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ImgListPref = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImgListAns = New System.Windows.Forms.ImageList(Me.components)
        Me.LblMaru = New System.Windows.Forms.Label()
        Me.LblAll = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblMark = New System.Windows.Forms.Label()
        Me.BtnRetry = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.InfoLabel = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgListPref
        '
        Me.ImgListPref.ImageStream = CType(resources.GetObject("ImgListPref.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListPref.TransparentColor = System.Drawing.Color.White
        Me.ImgListPref.Images.SetKeyName(0, "01.gif")
        Me.ImgListPref.Images.SetKeyName(1, "02.gif")
        Me.ImgListPref.Images.SetKeyName(2, "03.gif")
        Me.ImgListPref.Images.SetKeyName(3, "04.gif")
        Me.ImgListPref.Images.SetKeyName(4, "05.gif")
        Me.ImgListPref.Images.SetKeyName(5, "06.gif")
        Me.ImgListPref.Images.SetKeyName(6, "07.gif")
        Me.ImgListPref.Images.SetKeyName(7, "08.gif")
        Me.ImgListPref.Images.SetKeyName(8, "09.gif")
        Me.ImgListPref.Images.SetKeyName(9, "10.gif")
        Me.ImgListPref.Images.SetKeyName(10, "11.gif")
        Me.ImgListPref.Images.SetKeyName(11, "12.gif")
        Me.ImgListPref.Images.SetKeyName(12, "13.gif")
        Me.ImgListPref.Images.SetKeyName(13, "14.gif")
        Me.ImgListPref.Images.SetKeyName(14, "15.gif")
        Me.ImgListPref.Images.SetKeyName(15, "16.gif")
        Me.ImgListPref.Images.SetKeyName(16, "17.gif")
        Me.ImgListPref.Images.SetKeyName(17, "18.gif")
        Me.ImgListPref.Images.SetKeyName(18, "19.gif")
        Me.ImgListPref.Images.SetKeyName(19, "20.gif")
        Me.ImgListPref.Images.SetKeyName(20, "21.gif")
        Me.ImgListPref.Images.SetKeyName(21, "22.gif")
        Me.ImgListPref.Images.SetKeyName(22, "23.gif")
        Me.ImgListPref.Images.SetKeyName(23, "24.gif")
        Me.ImgListPref.Images.SetKeyName(24, "25.gif")
        Me.ImgListPref.Images.SetKeyName(25, "26.gif")
        Me.ImgListPref.Images.SetKeyName(26, "27.gif")
        Me.ImgListPref.Images.SetKeyName(27, "28.gif")
        Me.ImgListPref.Images.SetKeyName(28, "29.gif")
        Me.ImgListPref.Images.SetKeyName(29, "30.gif")
        Me.ImgListPref.Images.SetKeyName(30, "31.gif")
        Me.ImgListPref.Images.SetKeyName(31, "32.gif")
        Me.ImgListPref.Images.SetKeyName(32, "33.gif")
        Me.ImgListPref.Images.SetKeyName(33, "34.gif")
        Me.ImgListPref.Images.SetKeyName(34, "35.gif")
        Me.ImgListPref.Images.SetKeyName(35, "36.gif")
        Me.ImgListPref.Images.SetKeyName(36, "37.gif")
        Me.ImgListPref.Images.SetKeyName(37, "38.gif")
        Me.ImgListPref.Images.SetKeyName(38, "39.gif")
        Me.ImgListPref.Images.SetKeyName(39, "40.gif")
        Me.ImgListPref.Images.SetKeyName(40, "41.gif")
        Me.ImgListPref.Images.SetKeyName(41, "42.gif")
        Me.ImgListPref.Images.SetKeyName(42, "43.gif")
        Me.ImgListPref.Images.SetKeyName(43, "44.gif")
        Me.ImgListPref.Images.SetKeyName(44, "45.gif")
        Me.ImgListPref.Images.SetKeyName(45, "46.gif")
        Me.ImgListPref.Images.SetKeyName(46, "47.gif")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.都道府県シルエット
        Me.PictureBox1.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(513, 45)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(438, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "次のシルエットの都道府県名を答えなさい。"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(12, 96)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 240)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'ImgListAns
        '
        Me.ImgListAns.ImageStream = CType(resources.GetObject("ImgListAns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgListAns.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListAns.Images.SetKeyName(0, "01.GIF")
        Me.ImgListAns.Images.SetKeyName(1, "02.GIF")
        Me.ImgListAns.Images.SetKeyName(2, "03.GIF")
        Me.ImgListAns.Images.SetKeyName(3, "04.GIF")
        Me.ImgListAns.Images.SetKeyName(4, "05.GIF")
        Me.ImgListAns.Images.SetKeyName(5, "06.GIF")
        Me.ImgListAns.Images.SetKeyName(6, "07.GIF")
        Me.ImgListAns.Images.SetKeyName(7, "08.GIF")
        Me.ImgListAns.Images.SetKeyName(8, "09.GIF")
        Me.ImgListAns.Images.SetKeyName(9, "10.GIF")
        Me.ImgListAns.Images.SetKeyName(10, "11.GIF")
        Me.ImgListAns.Images.SetKeyName(11, "12.GIF")
        Me.ImgListAns.Images.SetKeyName(12, "13.GIF")
        Me.ImgListAns.Images.SetKeyName(13, "14.GIF")
        Me.ImgListAns.Images.SetKeyName(14, "15.GIF")
        Me.ImgListAns.Images.SetKeyName(15, "16.GIF")
        Me.ImgListAns.Images.SetKeyName(16, "17.GIF")
        Me.ImgListAns.Images.SetKeyName(17, "18.GIF")
        Me.ImgListAns.Images.SetKeyName(18, "19.GIF")
        Me.ImgListAns.Images.SetKeyName(19, "20.GIF")
        Me.ImgListAns.Images.SetKeyName(20, "21.GIF")
        Me.ImgListAns.Images.SetKeyName(21, "22.GIF")
        Me.ImgListAns.Images.SetKeyName(22, "23.GIF")
        Me.ImgListAns.Images.SetKeyName(23, "24.GIF")
        Me.ImgListAns.Images.SetKeyName(24, "25.GIF")
        Me.ImgListAns.Images.SetKeyName(25, "26.GIF")
        Me.ImgListAns.Images.SetKeyName(26, "27.GIF")
        Me.ImgListAns.Images.SetKeyName(27, "28.GIF")
        Me.ImgListAns.Images.SetKeyName(28, "29.GIF")
        Me.ImgListAns.Images.SetKeyName(29, "30.GIF")
        Me.ImgListAns.Images.SetKeyName(30, "31.GIF")
        Me.ImgListAns.Images.SetKeyName(31, "32.GIF")
        Me.ImgListAns.Images.SetKeyName(32, "33.GIF")
        Me.ImgListAns.Images.SetKeyName(33, "34.GIF")
        Me.ImgListAns.Images.SetKeyName(34, "35.GIF")
        Me.ImgListAns.Images.SetKeyName(35, "36.GIF")
        Me.ImgListAns.Images.SetKeyName(36, "37.GIF")
        Me.ImgListAns.Images.SetKeyName(37, "38.GIF")
        Me.ImgListAns.Images.SetKeyName(38, "39.GIF")
        Me.ImgListAns.Images.SetKeyName(39, "40.GIF")
        Me.ImgListAns.Images.SetKeyName(40, "41.GIF")
        Me.ImgListAns.Images.SetKeyName(41, "42.GIF")
        Me.ImgListAns.Images.SetKeyName(42, "43.GIF")
        Me.ImgListAns.Images.SetKeyName(43, "44.GIF")
        Me.ImgListAns.Images.SetKeyName(44, "45.GIF")
        Me.ImgListAns.Images.SetKeyName(45, "46.GIF")
        Me.ImgListAns.Images.SetKeyName(46, "47.GIF")
        '
        'LblMaru
        '
        Me.LblMaru.AutoSize = True
        Me.LblMaru.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMaru.ForeColor = System.Drawing.Color.Red
        Me.LblMaru.Location = New System.Drawing.Point(318, 133)
        Me.LblMaru.Name = "LblMaru"
        Me.LblMaru.Size = New System.Drawing.Size(91, 97)
        Me.LblMaru.TabIndex = 4
        Me.LblMaru.Text = "0"
        '
        'LblAll
        '
        Me.LblAll.AutoSize = True
        Me.LblAll.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAll.Location = New System.Drawing.Point(391, 218)
        Me.LblAll.Name = "LblAll"
        Me.LblAll.Size = New System.Drawing.Size(94, 64)
        Me.LblAll.TabIndex = 5
        Me.LblAll.Text = "/0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(327, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 27)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "正解数"
        '
        'LblMark
        '
        Me.LblMark.AutoSize = True
        Me.LblMark.Font = New System.Drawing.Font("MS UI Gothic", 150.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMark.Location = New System.Drawing.Point(16, 101)
        Me.LblMark.Name = "LblMark"
        Me.LblMark.Size = New System.Drawing.Size(285, 200)
        Me.LblMark.TabIndex = 7
        Me.LblMark.Text = "○"
        Me.LblMark.Visible = False
        '
        'BtnRetry
        '
        Me.BtnRetry.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRetry.Location = New System.Drawing.Point(318, 285)
        Me.BtnRetry.Name = "BtnRetry"
        Me.BtnRetry.Size = New System.Drawing.Size(200, 51)
        Me.BtnRetry.TabIndex = 8
        Me.BtnRetry.Text = "もう一度挑戦"
        Me.BtnRetry.UseVisualStyleBackColor = True
        Me.BtnRetry.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 464)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(525, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 9
        '
        'InfoLabel
        '
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(0, 17)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(525, 486)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BtnRetry)
        Me.Controls.Add(Me.LblMark)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblAll)
        Me.Controls.Add(Me.LblMaru)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(533, 520)
        Me.MinimumSize = New System.Drawing.Size(533, 520)
        Me.Name = "Form1"
        Me.Text = "都道府県シルエット"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImgListPref As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImgListAns As System.Windows.Forms.ImageList
    Friend WithEvents LblMaru As System.Windows.Forms.Label
    Friend WithEvents LblAll As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblMark As System.Windows.Forms.Label
    Friend WithEvents BtnRetry As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents InfoLabel As System.Windows.Forms.ToolStripStatusLabel

End Class
