<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.螢幕亮 = New System.Windows.Forms.PictureBox()
        Me.自動關閉 = New System.Windows.Forms.Timer(Me.components)
        Me.漸亮 = New System.Windows.Forms.Timer(Me.components)
        Me.暗圖 = New System.Windows.Forms.PictureBox()
        CType(Me.螢幕亮, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.暗圖, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '螢幕亮
        '
        Me.螢幕亮.BackColor = System.Drawing.Color.Transparent
        Me.螢幕亮.Image = CType(resources.GetObject("螢幕亮.Image"), System.Drawing.Image)
        Me.螢幕亮.Location = New System.Drawing.Point(0, 0)
        Me.螢幕亮.Name = "螢幕亮"
        Me.螢幕亮.Size = New System.Drawing.Size(120, 128)
        Me.螢幕亮.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.螢幕亮.TabIndex = 0
        Me.螢幕亮.TabStop = False
        Me.螢幕亮.Visible = False
        '
        '自動關閉
        '
        Me.自動關閉.Interval = 250
        Me.自動關閉.Tag = "0"
        '
        '漸亮
        '
        Me.漸亮.Interval = 10
        '
        '暗圖
        '
        Me.暗圖.BackColor = System.Drawing.Color.Transparent
        Me.暗圖.Cursor = System.Windows.Forms.Cursors.Default
        Me.暗圖.Image = CType(resources.GetObject("暗圖.Image"), System.Drawing.Image)
        Me.暗圖.Location = New System.Drawing.Point(12, 10)
        Me.暗圖.Name = "暗圖"
        Me.暗圖.Size = New System.Drawing.Size(96, 69)
        Me.暗圖.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.暗圖.TabIndex = 780
        Me.暗圖.TabStop = False
        Me.暗圖.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(137, 164)
        Me.Controls.Add(Me.暗圖)
        Me.Controls.Add(Me.螢幕亮)
        Me.ForeColor = System.Drawing.Color.Transparent
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Opacity = 0.01R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        CType(Me.螢幕亮, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.暗圖, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents 螢幕亮 As System.Windows.Forms.PictureBox
    Friend WithEvents 自動關閉 As System.Windows.Forms.Timer
    Friend WithEvents 漸亮 As System.Windows.Forms.Timer
    Public WithEvents 暗圖 As System.Windows.Forms.PictureBox

End Class
