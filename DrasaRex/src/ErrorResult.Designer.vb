<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorResult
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgError = New System.Windows.Forms.DataGridView
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgiFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiLayer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiFilePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiCause = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiOpenDgn = New System.Windows.Forms.DataGridViewButtonColumn
        CType(Me.dgError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "以下のファイルでエラーがありました。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "エラーの内容を確認し、修正をしてください。"
        '
        'dgError
        '
        Me.dgError.AllowUserToAddRows = False
        Me.dgError.AllowUserToDeleteRows = False
        Me.dgError.AllowUserToResizeRows = False
        Me.dgError.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgError.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgError.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiFileName, Me.dgiLayer, Me.dgiFilePath, Me.dgiCause, Me.dgiOpenDgn})
        Me.dgError.Location = New System.Drawing.Point(3, 45)
        Me.dgError.Name = "dgError"
        Me.dgError.RowHeadersVisible = False
        Me.dgError.RowTemplate.Height = 21
        Me.dgError.Size = New System.Drawing.Size(590, 180)
        Me.dgError.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(508, 231)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 20)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgiFileName
        '
        Me.dgiFileName.HeaderText = "ファイル名"
        Me.dgiFileName.Name = "dgiFileName"
        Me.dgiFileName.Width = 150
        '
        'dgiLayer
        '
        Me.dgiLayer.HeaderText = "レイヤ名"
        Me.dgiLayer.Name = "dgiLayer"
        '
        'dgiFilePath
        '
        Me.dgiFilePath.HeaderText = "ファイルパス"
        Me.dgiFilePath.Name = "dgiFilePath"
        Me.dgiFilePath.Visible = False
        '
        'dgiCause
        '
        Me.dgiCause.HeaderText = "エラー原因"
        Me.dgiCause.Name = "dgiCause"
        Me.dgiCause.ReadOnly = True
        Me.dgiCause.Width = 250
        '
        'dgiOpenDgn
        '
        Me.dgiOpenDgn.HeaderText = ""
        Me.dgiOpenDgn.Name = "dgiOpenDgn"
        Me.dgiOpenDgn.Text = "開く"
        Me.dgiOpenDgn.UseColumnTextForButtonValue = True
        Me.dgiOpenDgn.Width = 50
        '
        'ErrorResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 257)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgError)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "ErrorResult"
        Me.Text = "エラー結果"
        CType(Me.dgError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgError As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgiFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiLayer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiFilePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiCause As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiOpenDgn As System.Windows.Forms.DataGridViewButtonColumn
End Class
