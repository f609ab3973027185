Partial Public Class FrmFVM80AMain
    Inherits System.Windows.Forms.Form

    '**************************************************************************************************
    '**************************************************************************************************
    'フォームの部品
    '**************************************************************************************************

    '共通、モード、レンジ、測定単位、温度単位、積分時間、小数点位置
    Public WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Timer1_Tick shows the raw temperature here, or the rounded mean in modes 1 and 4, or a blank
    ''' or error temperature as received.
    ''' </summary>
    Public WithEvents LabTemp As System.Windows.Forms.Label
    ''' <summary>
    ''' ClearB_Click resets it to MYINTERVAL.
    ''' </summary>
    Public WithEvents IntervalLabel As System.Windows.Forms.Label

    '右クリックメニュー

    Public WithEvents PortSetB As System.Windows.Forms.Button
    ''' <summary>
    ''' Its click asks Yes/No and then clears only the grid and labels, so FVMdat and num01 survive.
    ''' </summary>
    Public WithEvents ClearB As System.Windows.Forms.Button
End Class
