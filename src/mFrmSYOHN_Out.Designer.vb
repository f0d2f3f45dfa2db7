Partial Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents dgvBody As System.Windows.Forms.DataGridView
    Friend WithEvents pnlHead As System.Windows.Forms.Panel
    Friend WithEvents cbo07仕入_T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo07仕入_F As System.Windows.Forms.ComboBox

#Region " コントロール配列 "
    Private WithEvents txt05分類To As NnsTextBox.NnsTextBox
    Private WithEvents txt05分類From As NnsTextBox.NnsTextBox
    Private WithEvents txt04大分類To As NnsTextBox.NnsTextBox
    Private WithEvents txt04大分類From As NnsTextBox.NnsTextBox
    Private WithEvents txt09クラスTo As NnsTextBox.NnsTextBox
    Private WithEvents txt09クラスFrom As NnsTextBox.NnsTextBox
    Private WithEvents txt08メーカーTo As NnsTextBox.NnsTextBox
    Private WithEvents txt08メーカーFrom As NnsTextBox.NnsTextBox
    Private WithEvents txt06部門To As NnsTextBox.NnsTextBox
    Private WithEvents txt06部門From As NnsTextBox.NnsTextBox
    Private WithEvents txt03店舗To As NnsTextBox.NnsTextBox
    Private WithEvents txt03店舗From As NnsTextBox.NnsTextBox
#End Region
    Friend WithEvents cbo05分類_T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo05分類_F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo04大分類_T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo04大分類_F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo09クラス_T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo09クラス_F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo08メーカー_T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo08メーカー_F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo06部門_T As System.Windows.Forms.ComboBox
End Class
