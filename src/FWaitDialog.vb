''' <summary>
''' 処理中の進行状況を表示する待機ダイアログ（モードレス）。
''' Show で表示し、処理側が IsAborting を見て中断を判断する。
''' </summary>
Public Class FWaitDialog

#Region "変数宣言"
  '中断ボタンが押されたか
  Private _aborting As Boolean = False
#End Region

#Region "外部見えプロパティ設定"
  ''' <summary>メインメッセージ</summary>
  Public WriteOnly Property MainMsg As String
    Set(ByVal value As String)
      ' Setters here and below are write-only, so a caller can't read a label or bar value back
      ' from the dialog; it must keep its own count.
      lblMainMsg.Text = value
    End Set
  End Property
  ''' <summary>サブメッセージ</summary>
  Public WriteOnly Property SubMsg As String
    Set(ByVal value As String)
      lblSubMsg.Text = value
    End Set
  End Property
  ''' <summary>進行状況メッセージ</summary>
  Public WriteOnly Property ProgressMsg As String
    Set(ByVal value As String)
      lblProgressMsg.Text = value
    End Set
  End Property
  ''' <summary>進行状況の上限値</summary>
  Public WriteOnly Property ProgressMax As Integer
    Set(ByVal value As Integer)
      pgbProgress.Maximum = value
    End Set
  End Property
  ''' <summary>進行状況の下限値</summary>
  Public WriteOnly Property ProgressMin As Integer
    Set(ByVal value As Integer)
      pgbProgress.Minimum = value
    End Set
  End Property
  ''' <summary>進行状況を更新する際の増分</summary>
  Public WriteOnly Property ProgressStep As Integer
    Set(ByVal value As Integer)
      pgbProgress.Step = value
    End Set
  End Property
  ''' <summary>進行状況バーの現在値</summary>
  Public WriteOnly Property ProgressValue As Integer
    Set(ByVal value As Integer)
      ' ProgressBar.Value throws ArgumentOutOfRangeException outside Minimum..Maximum, so set
      ' ProgressMin and ProgressMax before ProgressValue.
      pgbProgress.Value = value
    End Set
  End Property
  ''' <summary>中断ボタンが押されたか</summary>
  Public ReadOnly Property IsAborting As Boolean
    Get
      Return _aborting
    End Get
  End Property
#End Region

#Region "外部見えメソッド"
  ''' <summary>
  ''' 進行状況バーを増分だけ進める
  ''' </summary>
  Public Sub PerformStep()
    ' ProgressBar.PerformStep adds Step to Value and stops at Maximum, so extra calls leave the
    ' bar full instead of throwing.
    pgbProgress.PerformStep()
  End Sub
  ''' <summary>
  ''' 中断ボタンを使用不可にする
  ''' </summary>
  Public Sub DisableButton()
    ' Disabling the button stops further clicks from reaching btnAbort_Click, but a flag set
    ' earlier stays True.
    btnAbort.Enabled = False
  End Sub
#End Region

#Region "イベント"
  ''' <summary>
  ''' 中断ボタン（処理側が IsAborting を見て止める）
  ''' </summary>
  Private Sub btnAbort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbort.Click
    ' Nothing in this class resets the flag, so once the button is pressed IsAborting stays True
    ' for this instance. The processing side only sees it when it polls.
    _aborting = True
  End Sub
  ''' <summary>
  ''' 起動処理
  ''' </summary>
  Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CC.SetForm(Me)
  End Sub
#End Region
End Class
