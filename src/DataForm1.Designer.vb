Partial Public Class DataForm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents HyperLinkEdit3 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataView1 As System.Data.DataView 'DataViewオブジェクト変数
    Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox7 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox8 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox9 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox10 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox11 As System.Windows.Forms.RichTextBox
    Friend WithEvents SimpleButton13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataSet11 As web表作成.DataSet1
    Friend WithEvents colch As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colurl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colsort As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmemo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colkey As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colimage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents DataSet12 As web表作成.DataSet1
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents colcode1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colimage1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colkey1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmemo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colsort1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltitle1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colurl1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colurl11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colcode2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colimage2 As DevExpress.XtraGrid.Columns.GridColumn

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SimpleButton20 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton19 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.btnNavFirst = New System.Windows.Forms.Button
        Me.lblNavLocation = New System.Windows.Forms.Label
        Me.btnLast = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnCancelAll = New System.Windows.Forms.Button
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton
        Me.Label27 = New System.Windows.Forms.Label
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextEdit1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextEdit2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextEdit3 = New System.Windows.Forms.TextBox
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextEdit4 = New System.Windows.Forms.TextBox
        Me.HyperLinkEdit2 = New DevExpress.XtraEditors.HyperLinkEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextEdit5 = New System.Windows.Forms.TextBox
        Me.HyperLinkEdit3 = New DevExpress.XtraEditors.HyperLinkEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.RichTextBox14 = New System.Windows.Forms.RichTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextEdit11 = New System.Windows.Forms.TextBox
        Me.TextEdit10 = New System.Windows.Forms.TextBox
        Me.TextEdit9 = New System.Windows.Forms.TextBox
        Me.TextEdit8 = New System.Windows.Forms.TextBox
        Me.TextEdit7 = New System.Windows.Forms.TextBox
        Me.MemoEdit2 = New System.Windows.Forms.RichTextBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.RichTextBox12 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox13 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox10 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox11 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox9 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox
        Me.RichTextBox15 = New System.Windows.Forms.RichTextBox
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colch = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colsort = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.coltitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colurl = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colimage = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colmemo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colkey = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.DataSet11 = New web表作成.DataSet1
        Me.DataView1 = New System.Data.DataView
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet11
        '
        Me.DataSet11.DataSetName = "DataSet1"
        '
        'DataView1
        '
        Me.DataView1.Table = Me.DataSet11.データテーブル
        '
        'SimpleButton20
        '
        Me.SimpleButton20.Location = New System.Drawing.Point(8, 8)
        Me.SimpleButton20.Name = "SimpleButton20"
        Me.SimpleButton20.Size = New System.Drawing.Size(72, 26)
        Me.SimpleButton20.TabIndex = 0
        Me.SimpleButton20.Text = "新規"
        '
        'SimpleButton17
        '
        Me.SimpleButton17.Location = New System.Drawing.Point(84, 8)
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.SimpleButton17.Size = New System.Drawing.Size(72, 26)
        Me.SimpleButton17.TabIndex = 1
        Me.SimpleButton17.Text = "開く"
        '
        'SimpleButton19
        '
        Me.SimpleButton19.Location = New System.Drawing.Point(160, 8)
        Me.SimpleButton19.Name = "SimpleButton19"
        Me.SimpleButton19.Size = New System.Drawing.Size(72, 26)
        Me.SimpleButton19.TabIndex = 2
        Me.SimpleButton19.Text = "保存"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(240, 12)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(150, 19)
        Me.TextBox7.TabIndex = 3
        Me.TextBox7.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(394, 12)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(250, 19)
        Me.TextBox8.TabIndex = 4
        Me.TextBox8.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(652, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "変更あり"
        Me.CheckBox1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(736, 12)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "保存取消"
        Me.CheckBox2.Visible = False
        '
        'SimpleButton13
        '
        Me.SimpleButton13.Location = New System.Drawing.Point(880, 8)
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(72, 26)
        Me.SimpleButton13.TabIndex = 7
        Me.SimpleButton13.Text = "ヘルプ"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Location = New System.Drawing.Point(956, 8)
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(112, 26)
        Me.SimpleButton14.TabIndex = 8
        Me.SimpleButton14.Text = "バージョン情報"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(1072, 8)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(100, 26)
        Me.SimpleButton6.TabIndex = 9
        Me.SimpleButton6.Text = "終了"
        '
        'GridControl1
        '
        Me.GridControl1.DataMember = "データテーブル"
        Me.GridControl1.DataSource = Me.DataSet11
        Me.GridControl1.Location = New System.Drawing.Point(8, 44)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(592, 260)
        Me.GridControl1.TabIndex = 10
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colch, Me.colsort, Me.colcode, Me.coltitle, Me.colurl, Me.GridColumn1, Me.colimage, Me.colmemo, Me.colkey})
        '
        'colch
        '
        Me.colch.Caption = "選択"
        Me.colch.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colch.FieldName = "ch"
        '
        'colsort
        '
        Me.colsort.Caption = "並び順"
        Me.colsort.FieldName = "sort"
        '
        'colcode
        '
        Me.colcode.Caption = "コード"
        Me.colcode.FieldName = "code"
        '
        'coltitle
        '
        Me.coltitle.Caption = "タイトル"
        Me.coltitle.FieldName = "title"
        '
        'colurl
        '
        Me.colurl.Caption = "URL"
        Me.colurl.FieldName = "url"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "URL2"
        Me.GridColumn1.FieldName = "url1"
        '
        'colimage
        '
        Me.colimage.Caption = "画像"
        Me.colimage.FieldName = "image"
        '
        'colmemo
        '
        Me.colmemo.Caption = "メモ"
        Me.colmemo.FieldName = "memo"
        '
        'colkey
        '
        Me.colkey.Caption = "キー"
        Me.colkey.FieldName = "key"
        '
        'btnNavFirst
        '
        Me.btnNavFirst.Location = New System.Drawing.Point(8, 310)
        Me.btnNavFirst.Name = "btnNavFirst"
        Me.btnNavFirst.Size = New System.Drawing.Size(56, 24)
        Me.btnNavFirst.TabIndex = 11
        Me.btnNavFirst.Text = "先頭"
        '
        'lblNavLocation
        '
        Me.lblNavLocation.Location = New System.Drawing.Point(68, 314)
        Me.lblNavLocation.Name = "lblNavLocation"
        Me.lblNavLocation.Size = New System.Drawing.Size(68, 16)
        Me.lblNavLocation.TabIndex = 12
        Me.lblNavLocation.Text = "0 / 0"
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(140, 310)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(56, 24)
        Me.btnLast.TabIndex = 13
        Me.btnLast.Text = "最後"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(200, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "取消"
        '
        'btnCancelAll
        '
        Me.btnCancelAll.Location = New System.Drawing.Point(260, 310)
        Me.btnCancelAll.Name = "btnCancelAll"
        Me.btnCancelAll.Size = New System.Drawing.Size(68, 24)
        Me.btnCancelAll.TabIndex = 15
        Me.btnCancelAll.Text = "全取消"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Location = New System.Drawing.Point(340, 309)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(68, 26)
        Me.SimpleButton11.TabIndex = 16
        Me.SimpleButton11.Text = "全選択"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Location = New System.Drawing.Point(412, 309)
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(68, 26)
        Me.SimpleButton12.TabIndex = 17
        Me.SimpleButton12.Text = "全解除"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(486, 314)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 16)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "選択データ数  0"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Location = New System.Drawing.Point(8, 342)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(68, 26)
        Me.SimpleButton10.TabIndex = 19
        Me.SimpleButton10.Text = "追加"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Location = New System.Drawing.Point(80, 342)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(68, 26)
        Me.SimpleButton9.TabIndex = 20
        Me.SimpleButton9.Text = "削除"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Location = New System.Drawing.Point(152, 342)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(68, 26)
        Me.SimpleButton8.TabIndex = 21
        Me.SimpleButton8.Text = "クリア"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(228, 345)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(40, 19)
        Me.TextBox5.TabIndex = 22
        Me.TextBox5.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 380)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "コード"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(72, 376)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(200, 19)
        Me.TextEdit1.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 406)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "タイトル"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(72, 402)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(520, 19)
        Me.TextEdit2.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 432)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "URL"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(72, 428)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(440, 19)
        Me.TextEdit3.TabIndex = 28
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(516, 430)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(76, 17)
        Me.HyperLinkEdit1.TabIndex = 29
        Me.HyperLinkEdit1.TabStop = False
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Properties.Caption = "URLを開く"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 458)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "画像"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(72, 454)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(440, 19)
        Me.TextEdit4.TabIndex = 31
        '
        'HyperLinkEdit2
        '
        Me.HyperLinkEdit2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperLinkEdit2.Location = New System.Drawing.Point(516, 456)
        Me.HyperLinkEdit2.Name = "HyperLinkEdit2"
        Me.HyperLinkEdit2.Size = New System.Drawing.Size(76, 17)
        Me.HyperLinkEdit2.TabIndex = 32
        Me.HyperLinkEdit2.TabStop = False
        Me.HyperLinkEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit2.Properties.Caption = "画像を開く"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 484)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 16)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "URL2"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(72, 480)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(440, 19)
        Me.TextEdit5.TabIndex = 34
        '
        'HyperLinkEdit3
        '
        Me.HyperLinkEdit3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HyperLinkEdit3.Location = New System.Drawing.Point(516, 482)
        Me.HyperLinkEdit3.Name = "HyperLinkEdit3"
        Me.HyperLinkEdit3.Size = New System.Drawing.Size(76, 17)
        Me.HyperLinkEdit3.TabIndex = 35
        Me.HyperLinkEdit3.TabStop = False
        Me.HyperLinkEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit3.Properties.Caption = "URL2を開く"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 510)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "メモ"
        '
        'RichTextBox14
        '
        Me.RichTextBox14.ContextMenu = Me.ContextMenu1
        Me.RichTextBox14.Location = New System.Drawing.Point(72, 506)
        Me.RichTextBox14.Name = "RichTextBox14"
        Me.RichTextBox14.Size = New System.Drawing.Size(520, 90)
        Me.RichTextBox14.TabIndex = 37
        Me.RichTextBox14.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 610)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 16)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "現在の行"
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.sort"))
        Me.TextBox1.Location = New System.Drawing.Point(72, 604)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(40, 19)
        Me.TextBox1.TabIndex = 39
        Me.TextBox1.TabStop = False
        '
        'TextEdit11
        '
        Me.TextEdit11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.code"))
        Me.TextEdit11.Location = New System.Drawing.Point(116, 604)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Size = New System.Drawing.Size(80, 19)
        Me.TextEdit11.TabIndex = 40
        Me.TextEdit11.TabStop = False
        '
        'TextEdit10
        '
        Me.TextEdit10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.title"))
        Me.TextEdit10.Location = New System.Drawing.Point(200, 604)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Size = New System.Drawing.Size(130, 19)
        Me.TextEdit10.TabIndex = 41
        Me.TextEdit10.TabStop = False
        '
        'TextEdit9
        '
        Me.TextEdit9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.url"))
        Me.TextEdit9.Location = New System.Drawing.Point(334, 604)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Size = New System.Drawing.Size(130, 19)
        Me.TextEdit9.TabIndex = 42
        Me.TextEdit9.TabStop = False
        '
        'TextEdit8
        '
        Me.TextEdit8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.image"))
        Me.TextEdit8.Location = New System.Drawing.Point(468, 604)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(124, 19)
        Me.TextEdit8.TabIndex = 43
        Me.TextEdit8.TabStop = False
        '
        'TextEdit7
        '
        Me.TextEdit7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.url1"))
        Me.TextEdit7.Location = New System.Drawing.Point(72, 630)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(260, 19)
        Me.TextEdit7.TabIndex = 44
        Me.TextEdit7.TabStop = False
        '
        'MemoEdit2
        '
        Me.MemoEdit2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DataSet11, "データテーブル.memo"))
        Me.MemoEdit2.Location = New System.Drawing.Point(336, 630)
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Size = New System.Drawing.Size(256, 40)
        Me.MemoEdit2.TabIndex = 45
        Me.MemoEdit2.TabStop = False
        Me.MemoEdit2.Text = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(612, 44)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(104, 26)
        Me.SimpleButton1.TabIndex = 46
        Me.SimpleButton1.Text = "テンプレート"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = ""
        Me.TextEdit6.Location = New System.Drawing.Point(720, 47)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(452, 19)
        Me.TextEdit6.TabIndex = 47
        Me.TextEdit6.TabStop = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.ContextMenu = Me.ContextMenu1
        Me.RichTextBox1.DetectUrls = False
        Me.RichTextBox1.Location = New System.Drawing.Point(612, 74)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(560, 150)
        Me.RichTextBox1.TabIndex = 48
        Me.RichTextBox1.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(612, 236)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 16)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "1行の数"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.Location = New System.Drawing.Point(672, 232)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Size = New System.Drawing.Size(56, 19)
        Me.SpinEdit1.TabIndex = 50
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(740, 236)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 16)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "幅"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.Location = New System.Drawing.Point(770, 232)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Size = New System.Drawing.Size(64, 19)
        Me.SpinEdit2.TabIndex = 52
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(846, 236)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "高さ"
        '
        'SpinEdit3
        '
        Me.SpinEdit3.Location = New System.Drawing.Point(884, 232)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Size = New System.Drawing.Size(64, 19)
        Me.SpinEdit3.TabIndex = 54
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(960, 236)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 16)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = "行数"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(1000, 232)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(60, 19)
        Me.TextBox6.TabIndex = 56
        Me.TextBox6.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(612, 260)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(180, 19)
        Me.TextBox2.TabIndex = 57
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "<td width=""$wi$""></td>"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(796, 260)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(180, 19)
        Me.TextBox3.TabIndex = 58
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "<td colspan=""$cls$"""
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(980, 260)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(192, 19)
        Me.TextBox4.TabIndex = 59
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = " height=""$hi$""></td>"
        '
        'RichTextBox12
        '
        Me.RichTextBox12.Location = New System.Drawing.Point(612, 286)
        Me.RichTextBox12.Name = "RichTextBox12"
        Me.RichTextBox12.Size = New System.Drawing.Size(278, 36)
        Me.RichTextBox12.TabIndex = 60
        Me.RichTextBox12.TabStop = False
        Me.RichTextBox12.Text = ""
        '
        'RichTextBox13
        '
        Me.RichTextBox13.Location = New System.Drawing.Point(894, 286)
        Me.RichTextBox13.Name = "RichTextBox13"
        Me.RichTextBox13.Size = New System.Drawing.Size(278, 36)
        Me.RichTextBox13.TabIndex = 61
        Me.RichTextBox13.TabStop = False
        Me.RichTextBox13.Text = ""
        '
        'RichTextBox6
        '
        Me.RichTextBox6.Location = New System.Drawing.Point(612, 328)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox6.TabIndex = 62
        Me.RichTextBox6.TabStop = False
        Me.RichTextBox6.Text = "<table>"
        '
        'RichTextBox7
        '
        Me.RichTextBox7.Location = New System.Drawing.Point(682, 328)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox7.TabIndex = 63
        Me.RichTextBox7.TabStop = False
        Me.RichTextBox7.Text = "</table>"
        '
        'RichTextBox10
        '
        Me.RichTextBox10.Location = New System.Drawing.Point(752, 328)
        Me.RichTextBox10.Name = "RichTextBox10"
        Me.RichTextBox10.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox10.TabIndex = 64
        Me.RichTextBox10.TabStop = False
        Me.RichTextBox10.Text = "<tr>"
        '
        'RichTextBox11
        '
        Me.RichTextBox11.Location = New System.Drawing.Point(822, 328)
        Me.RichTextBox11.Name = "RichTextBox11"
        Me.RichTextBox11.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox11.TabIndex = 65
        Me.RichTextBox11.TabStop = False
        Me.RichTextBox11.Text = "</tr>"
        '
        'RichTextBox8
        '
        Me.RichTextBox8.Location = New System.Drawing.Point(892, 328)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox8.TabIndex = 66
        Me.RichTextBox8.TabStop = False
        Me.RichTextBox8.Text = "<td>"
        '
        'RichTextBox9
        '
        Me.RichTextBox9.Location = New System.Drawing.Point(962, 328)
        Me.RichTextBox9.Name = "RichTextBox9"
        Me.RichTextBox9.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox9.TabIndex = 67
        Me.RichTextBox9.TabStop = False
        Me.RichTextBox9.Text = "</td>"
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(1032, 328)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox3.TabIndex = 68
        Me.RichTextBox3.TabStop = False
        Me.RichTextBox3.Text = "<html><body>"
        '
        'RichTextBox4
        '
        Me.RichTextBox4.Location = New System.Drawing.Point(1102, 328)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(66, 22)
        Me.RichTextBox4.TabIndex = 69
        Me.RichTextBox4.TabStop = False
        Me.RichTextBox4.Text = "</body></html>"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(612, 358)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(80, 26)
        Me.SimpleButton2.TabIndex = 70
        Me.SimpleButton2.Text = "プレビュー"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(696, 358)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(80, 26)
        Me.SimpleButton7.TabIndex = 71
        Me.SimpleButton7.Text = "作成"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(780, 358)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(80, 26)
        Me.SimpleButton3.TabIndex = 72
        Me.SimpleButton3.Text = "コピー"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(864, 358)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(84, 26)
        Me.SimpleButton4.TabIndex = 73
        Me.SimpleButton4.Text = "HTML保存"
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Location = New System.Drawing.Point(952, 358)
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.SimpleButton16.Size = New System.Drawing.Size(100, 26)
        Me.SimpleButton16.TabIndex = 74
        Me.SimpleButton16.Text = "ブラウザ確認"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.ContextMenu = Me.ContextMenu1
        Me.RichTextBox2.DetectUrls = False
        Me.RichTextBox2.Location = New System.Drawing.Point(612, 390)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(560, 200)
        Me.RichTextBox2.TabIndex = 75
        Me.RichTextBox2.Text = ""
        '
        'RichTextBox5
        '
        Me.RichTextBox5.ContextMenu = Me.ContextMenu1
        Me.RichTextBox5.Location = New System.Drawing.Point(612, 596)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(276, 74)
        Me.RichTextBox5.TabIndex = 76
        Me.RichTextBox5.TabStop = False
        Me.RichTextBox5.Text = ""
        '
        'RichTextBox15
        '
        Me.RichTextBox15.Location = New System.Drawing.Point(896, 596)
        Me.RichTextBox15.Name = "RichTextBox15"
        Me.RichTextBox15.Size = New System.Drawing.Size(276, 74)
        Me.RichTextBox15.TabIndex = 77
        Me.RichTextBox15.TabStop = False
        Me.RichTextBox15.Text = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "HTMLファイル(*.html;*.htm)|*.html;*.htm|テキストファイル(*.txt)|*.txt"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "csvファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem8, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "切り取り"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "コピー"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "貼り付け"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "元に戻す"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "すべて選択"
        '
        'DataForm1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1180, 680)
        Me.Controls.Add(Me.RichTextBox15)
        Me.Controls.Add(Me.RichTextBox5)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.SimpleButton16)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.SimpleButton7)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.RichTextBox4)
        Me.Controls.Add(Me.RichTextBox3)
        Me.Controls.Add(Me.RichTextBox9)
        Me.Controls.Add(Me.RichTextBox8)
        Me.Controls.Add(Me.RichTextBox11)
        Me.Controls.Add(Me.RichTextBox10)
        Me.Controls.Add(Me.RichTextBox7)
        Me.Controls.Add(Me.RichTextBox6)
        Me.Controls.Add(Me.RichTextBox13)
        Me.Controls.Add(Me.RichTextBox12)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.SpinEdit3)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.SpinEdit2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.SpinEdit1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.MemoEdit2)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.TextEdit10)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.RichTextBox14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.HyperLinkEdit3)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.HyperLinkEdit2)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.HyperLinkEdit1)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.SimpleButton8)
        Me.Controls.Add(Me.SimpleButton9)
        Me.Controls.Add(Me.SimpleButton10)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.SimpleButton12)
        Me.Controls.Add(Me.SimpleButton11)
        Me.Controls.Add(Me.btnCancelAll)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.lblNavLocation)
        Me.Controls.Add(Me.btnNavFirst)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.SimpleButton6)
        Me.Controls.Add(Me.SimpleButton14)
        Me.Controls.Add(Me.SimpleButton13)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.SimpleButton19)
        Me.Controls.Add(Me.SimpleButton17)
        Me.Controls.Add(Me.SimpleButton20)
        Me.KeyPreview = True
        Me.Name = "DataForm1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "らくちん表多"
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
