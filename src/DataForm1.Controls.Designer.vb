Partial Public Class DataForm1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "



    Friend WithEvents colkey2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmemo2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colsort2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltitle2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colurl2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colurl12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colch1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RichTextBox12 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox13 As System.Windows.Forms.RichTextBox
    Friend WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents MemoEdit2 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RichTextBox14 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextEdit11 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit10 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit9 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit7 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit8 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextEdit4 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit5 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit3 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit2 As System.Windows.Forms.TextBox
    Friend WithEvents TextEdit1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents RichTextBox15 As System.Windows.Forms.RichTextBox

#End Region


End Class
