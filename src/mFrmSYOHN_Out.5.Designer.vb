Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl05分類Note As System.Windows.Forms.Label
    Friend WithEvents lbl04大分類NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl04大分類NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl04大分類Note As System.Windows.Forms.Label
    Friend WithEvents lbl02時間Note As System.Windows.Forms.Label
    Friend WithEvents lbl09クラスNote As System.Windows.Forms.Label
    Friend WithEvents lbl10商品Note As System.Windows.Forms.Label
    Friend WithEvents rbn4_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn3_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl07仕入Note As System.Windows.Forms.Label
    Friend WithEvents lbl30ダミー3Note As System.Windows.Forms.Label
    Friend WithEvents lbl28ダミー1Note As System.Windows.Forms.Label
    Friend WithEvents lbl29ダミー2Note As System.Windows.Forms.Label
    Friend WithEvents lbl24年月NmFrom As System.Windows.Forms.Label
    Private WithEvents txt26入荷日付From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt24年月From As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lbl20伝票番号NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl22委託Note As System.Windows.Forms.Label
    Friend WithEvents lbl17端末番号NmFrom As System.Windows.Forms.Label
    Private WithEvents txt18区分From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt15レジ番号From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt17端末番号From As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lbl25伝票日付NmFrom As System.Windows.Forms.Label
    Private WithEvents txt25伝票日付From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt14酒級From As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lbl23移動先店舗Note As System.Windows.Forms.Label
    Private WithEvents txt13客層From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt12顧客From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt11担当From As WelvolorTextBox.WelvolorTextBox
    Private WithEvents txt27発注日付To As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lbl27発注日付NmFrom As System.Windows.Forms.Label
    Private WithEvents txt27発注日付From As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lbl11担当Note As System.Windows.Forms.Label
    Friend WithEvents lbl14酒級Note As System.Windows.Forms.Label
    Friend WithEvents lbl15レジ番号Note As System.Windows.Forms.Label
    Friend WithEvents lbl16棚番号Note As System.Windows.Forms.Label
    Friend WithEvents lbl19振替区分Note As System.Windows.Forms.Label
    Friend WithEvents lbl20伝票番号NmTo As System.Windows.Forms.Label
    Private WithEvents txt20伝票番号From As WelvolorTextBox.WelvolorTextBox
    Friend WithEvents lbl25伝票日付Note As System.Windows.Forms.Label
    Friend WithEvents lbl20伝票番号Note As System.Windows.Forms.Label
    Friend WithEvents lbl26入荷日付Note As System.Windows.Forms.Label
    Friend WithEvents lbl21特売Note As System.Windows.Forms.Label
    Friend WithEvents lbl27発注日付Note As System.Windows.Forms.Label
    Friend WithEvents lbl18区分Note As System.Windows.Forms.Label
    Friend WithEvents lbl17端末番号Note As System.Windows.Forms.Label
    Friend WithEvents lbl13客層Note As System.Windows.Forms.Label
    Friend WithEvents lbl24年月Note As System.Windows.Forms.Label

End Class
