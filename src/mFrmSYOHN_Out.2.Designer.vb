Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbo06部門_F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo03店舗_T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo03店舗_F As System.Windows.Forms.ComboBox
    Private WithEvents txt02時間To As NnsTextBox.NnsTextBox
    Private WithEvents txt02時間From As NnsTextBox.NnsTextBox
    Private WithEvents txt01日付To As NnsTextBox.NnsTextBox
    Private WithEvents txt01日付From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl11担当NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl26入荷日付NmTo As System.Windows.Forms.Label
    Private WithEvents txt26入荷日付To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl19振替区分 As System.Windows.Forms.Label
    Friend WithEvents lbl17端末番号 As System.Windows.Forms.Label
    Friend WithEvents lbl23移動先店舗NmTo As System.Windows.Forms.Label
    Private WithEvents txt23移動先店舗To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl23移動先店舗から As System.Windows.Forms.Label
    Friend WithEvents lbl23移動先店舗NmFrom As System.Windows.Forms.Label
    Private WithEvents txt23移動先店舗From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl23移動先店舗 As System.Windows.Forms.Label
    Friend WithEvents lbl21特売NmTo As System.Windows.Forms.Label
    Private WithEvents txt21特売To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl21特売から As System.Windows.Forms.Label
    Friend WithEvents lbl21特売NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl19振替区分から As System.Windows.Forms.Label
    Friend WithEvents lbl20伝票番号から As System.Windows.Forms.Label
    Private WithEvents txt21特売From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl26入荷日付 As System.Windows.Forms.Label
    Private WithEvents txt19振替区分To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl12顧客NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl13客層NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl14酒級NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl15レジ番号NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl16棚番号NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl15レジ番号 As System.Windows.Forms.Label
    Friend WithEvents lbl17端末番号NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl19振替区分NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl18区分NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl19振替区分NmTo As System.Windows.Forms.Label
    Private WithEvents txt11担当To As NnsTextBox.NnsTextBox
    Private WithEvents txt12顧客To As NnsTextBox.NnsTextBox
    Private WithEvents txt13客層To As NnsTextBox.NnsTextBox
    Private WithEvents txt14酒級To As NnsTextBox.NnsTextBox
    Private WithEvents txt16棚番号To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl14酒級 As System.Windows.Forms.Label
    Private WithEvents txt17端末番号To As NnsTextBox.NnsTextBox
End Class
