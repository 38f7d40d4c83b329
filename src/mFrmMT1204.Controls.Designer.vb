Partial Class mFrmMT1204
    Inherits System.Windows.Forms.Form

    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Private WithEvents txtレジ番号 As NnsTextBox.NnsTextBox
    Friend WithEvents lblレジ番号 As System.Windows.Forms.Label
    Friend WithEvents lblレジ名_漢字 As System.Windows.Forms.Label
    Private WithEvents txtレジ名_漢字 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl送受信休止 As System.Windows.Forms.Label
    Private WithEvents txt送受信休止 As NnsTextBox.NnsTextBox
    Friend WithEvents lblコンピューター名 As System.Windows.Forms.Label
    Private WithEvents txtコンピューター名 As NnsTextBox.NnsTextBox
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents lbl送受信休止コメント As System.Windows.Forms.Label
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label
    Friend WithEvents lbl端末タイプ As System.Windows.Forms.Label
    Private WithEvents txt端末タイプ As NnsTextBox.NnsTextBox
    Friend WithEvents lbl受信ディレクトリー As System.Windows.Forms.Label
    Private WithEvents txt受信ディレクトリー As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終受信日 As System.Windows.Forms.Label
    Private WithEvents txt最終受信日 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終受信時間 As System.Windows.Forms.Label
    Private WithEvents txt最終受信時間 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終受信ステータスコメント As System.Windows.Forms.Label
    Friend WithEvents lbl最終受信ステータス As System.Windows.Forms.Label
    Private WithEvents txt最終受信ステータス As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終受信ＣＮＴ As System.Windows.Forms.Label
    Private WithEvents txt最終受信ＣＮＴ As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終ＥＯＤ日 As System.Windows.Forms.Label
    Private WithEvents txt最終ＥＯＤ日 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終ＥＯＤ時間 As System.Windows.Forms.Label
    Private WithEvents txt最終ＥＯＤ時間 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終ＥＯＤステータス As System.Windows.Forms.Label
    Private WithEvents txt最終ＥＯＤステータス As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終ＥＯＤＣＮＴ As System.Windows.Forms.Label
    Private WithEvents txt最終ＥＯＤＣＮＴ As NnsTextBox.NnsTextBox
    Friend WithEvents lbl配信区分コメント As System.Windows.Forms.Label
    Friend WithEvents lbl配信区分 As System.Windows.Forms.Label
    Private WithEvents txt配信区分 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl送信ディレクトリー As System.Windows.Forms.Label
    Private WithEvents txt送信ディレクトリー As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終送信日 As System.Windows.Forms.Label
    Private WithEvents txt最終送信日 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終送信時間 As System.Windows.Forms.Label
    Private WithEvents txt最終送信時間 As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終送信ステータス As System.Windows.Forms.Label
    Private WithEvents txt最終送信ステータス As NnsTextBox.NnsTextBox
    Friend WithEvents lbl最終送信ＣＮＴ As System.Windows.Forms.Label
    Private WithEvents txt最終送信ＣＮＴ As NnsTextBox.NnsTextBox
    Friend WithEvents lblレジ番号コメント As System.Windows.Forms.Label
    Private WithEvents txt店舗ｺｰﾄﾞ As NnsTextBox.NnsTextBox
    Friend WithEvents lbl店舗ｺｰﾄﾞ As System.Windows.Forms.Label
    Friend WithEvents lbl最終送信ステータスコメント As System.Windows.Forms.Label
    Friend WithEvents lbl店舗名称 As System.Windows.Forms.Label
    Friend WithEvents lbl最終ＥＯＤステータスコメント As System.Windows.Forms.Label

End Class
