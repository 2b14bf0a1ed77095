<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTweetExtractor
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
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnOpen = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblSelectedFile = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblCreatedAt = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblFullText = New System.Windows.Forms.Label()
        Me.LblKosuIcchi = New System.Windows.Forms.Label()
        Me.LblKogoHantei = New System.Windows.Forms.Label()
        Me.BtnJikko = New System.Windows.Forms.Button()
        Me.RdoNew = New System.Windows.Forms.RadioButton()
        Me.RdoOld = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ChkOutputDay = New System.Windows.Forms.CheckBox()
        Me.ChkRTJogai = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnExit.Location = New System.Drawing.Point(347, 375)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(110, 40)
        Me.BtnExit.TabIndex = 18
        Me.BtnExit.Text = "終了"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnOpen
        '
        Me.BtnOpen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnOpen.Location = New System.Drawing.Point(28, 36)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(110, 40)
        Me.BtnOpen.TabIndex = 0
        Me.BtnOpen.Text = "ファイル選択"
        Me.BtnOpen.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(28, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = " 選択ファイル"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSelectedFile
        '
        Me.LblSelectedFile.BackColor = System.Drawing.Color.White
        Me.LblSelectedFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSelectedFile.Location = New System.Drawing.Point(139, 100)
        Me.LblSelectedFile.Name = "LblSelectedFile"
        Me.LblSelectedFile.Size = New System.Drawing.Size(318, 24)
        Me.LblSelectedFile.TabIndex = 2
        Me.LblSelectedFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(507, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(292, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "2021年12月現在、Twitterの自分のツイートは、"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(507, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(312, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "「データのアーカイブをダウンロード」から取得できます。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(507, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(364, 15)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "「tweet.js」がダウンロードされ、ツイートが格納されていますが、"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(507, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(196, 15)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "これが時系列に並んでいません。"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(507, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(347, 15)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "このツールは、「tweet.js」を読み込み、時系列に並べます。"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(507, 186)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(237, 15)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "日付の格納されている「created_at」と、"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(507, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(304, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "テキストの格納されている「full_text」のみを抽出し、"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(507, 246)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(314, 15)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "日付順に並べて、別のテキストファイルに保存します。"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(507, 276)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(336, 15)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "日付は「yyyy/MM/dd hh/mm/ss」形式で出力します。"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(507, 306)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(317, 15)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "また、「created_at」と「full_text」のタグは削除します。"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(507, 336)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 15)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "※ご注意"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(507, 366)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(365, 15)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "2021年12月現在、出力される「tweet.js」に対応しています。"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(507, 396)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(196, 15)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "時々出力形式が変更されます。"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(28, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = " created_at"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCreatedAt
        '
        Me.LblCreatedAt.BackColor = System.Drawing.Color.White
        Me.LblCreatedAt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCreatedAt.Location = New System.Drawing.Point(139, 135)
        Me.LblCreatedAt.Name = "LblCreatedAt"
        Me.LblCreatedAt.Size = New System.Drawing.Size(90, 24)
        Me.LblCreatedAt.TabIndex = 4
        Me.LblCreatedAt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(28, 170)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 24)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = " full_text"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(28, 205)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 24)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = " 個数一致"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(28, 240)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 24)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = " 交互判定"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFullText
        '
        Me.LblFullText.BackColor = System.Drawing.Color.White
        Me.LblFullText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFullText.Location = New System.Drawing.Point(139, 170)
        Me.LblFullText.Name = "LblFullText"
        Me.LblFullText.Size = New System.Drawing.Size(90, 24)
        Me.LblFullText.TabIndex = 6
        Me.LblFullText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblKosuIcchi
        '
        Me.LblKosuIcchi.BackColor = System.Drawing.Color.White
        Me.LblKosuIcchi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblKosuIcchi.Location = New System.Drawing.Point(139, 205)
        Me.LblKosuIcchi.Name = "LblKosuIcchi"
        Me.LblKosuIcchi.Size = New System.Drawing.Size(90, 24)
        Me.LblKosuIcchi.TabIndex = 8
        Me.LblKosuIcchi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblKogoHantei
        '
        Me.LblKogoHantei.BackColor = System.Drawing.Color.White
        Me.LblKogoHantei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblKogoHantei.Location = New System.Drawing.Point(139, 240)
        Me.LblKogoHantei.Name = "LblKogoHantei"
        Me.LblKogoHantei.Size = New System.Drawing.Size(90, 24)
        Me.LblKogoHantei.TabIndex = 10
        Me.LblKogoHantei.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnJikko
        '
        Me.BtnJikko.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnJikko.Enabled = False
        Me.BtnJikko.Location = New System.Drawing.Point(347, 330)
        Me.BtnJikko.Name = "BtnJikko"
        Me.BtnJikko.Size = New System.Drawing.Size(110, 40)
        Me.BtnJikko.TabIndex = 17
        Me.BtnJikko.Text = "実行"
        Me.BtnJikko.UseVisualStyleBackColor = False
        '
        'RdoNew
        '
        Me.RdoNew.AutoSize = True
        Me.RdoNew.Checked = True
        Me.RdoNew.Location = New System.Drawing.Point(148, 292)
        Me.RdoNew.Name = "RdoNew"
        Me.RdoNew.Size = New System.Drawing.Size(78, 19)
        Me.RdoNew.TabIndex = 12
        Me.RdoNew.TabStop = True
        Me.RdoNew.Text = "新しい順"
        Me.RdoNew.UseVisualStyleBackColor = True
        '
        'RdoOld
        '
        Me.RdoOld.AutoSize = True
        Me.RdoOld.Location = New System.Drawing.Point(236, 292)
        Me.RdoOld.Name = "RdoOld"
        Me.RdoOld.Size = New System.Drawing.Size(67, 19)
        Me.RdoOld.TabIndex = 13
        Me.RdoOld.Text = "古い順"
        Me.RdoOld.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(28, 289)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 24)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = " ソート順"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(26, 325)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(286, 15)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "（ツイート数が多いと、ソートに時間がかかります）"
        '
        'ChkOutputDay
        '
        Me.ChkOutputDay.AutoSize = True
        Me.ChkOutputDay.Checked = True
        Me.ChkOutputDay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkOutputDay.Location = New System.Drawing.Point(148, 366)
        Me.ChkOutputDay.Name = "ChkOutputDay"
        Me.ChkOutputDay.Size = New System.Drawing.Size(86, 19)
        Me.ChkOutputDay.TabIndex = 15
        Me.ChkOutputDay.Text = "日付出力"
        Me.ChkOutputDay.UseVisualStyleBackColor = True
        '
        'ChkRTJogai
        '
        Me.ChkRTJogai.AutoSize = True
        Me.ChkRTJogai.Checked = True
        Me.ChkRTJogai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkRTJogai.Location = New System.Drawing.Point(244, 366)
        Me.ChkRTJogai.Name = "ChkRTJogai"
        Me.ChkRTJogai.Size = New System.Drawing.Size(80, 19)
        Me.ChkRTJogai.TabIndex = 16
        Me.ChkRTJogai.Text = "RTは除く"
        Me.ChkRTJogai.UseVisualStyleBackColor = True
        '
        'FrmTweetExtractor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 450)
        Me.Controls.Add(Me.ChkRTJogai)
        Me.Controls.Add(Me.ChkOutputDay)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RdoOld)
        Me.Controls.Add(Me.RdoNew)
        Me.Controls.Add(Me.LblKogoHantei)
        Me.Controls.Add(Me.LblKosuIcchi)
        Me.Controls.Add(Me.LblFullText)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LblCreatedAt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnJikko)
        Me.Controls.Add(Me.LblSelectedFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnOpen)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmTweetExtractor"
        Me.Text = "Tweet Extractor v1.00"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnOpen As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents LblSelectedFile As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LblCreatedAt As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents LblFullText As Label
    Friend WithEvents LblKosuIcchi As Label
    Friend WithEvents LblKogoHantei As Label
    Friend WithEvents BtnJikko As Button
    Friend WithEvents RdoNew As RadioButton
    Friend WithEvents RdoOld As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents ChkOutputDay As CheckBox
    Friend WithEvents ChkRTJogai As CheckBox
End Class
