Partial Class MoveObjects
    Inherits System.Windows.Forms.Form

    Friend WithEvents MoveRecording As Panel
    Friend WithEvents Button_Later1MR As Button
    Friend WithEvents Button_Later10MR As Button
    Friend WithEvents Button_Earlier1MR As Button
    Friend WithEvents Button_Earlier10MR As Button
    Friend WithEvents Timer_MoveObjects As Timer
    Friend WithEvents Button_CloseWindow As Button
    Friend WithEvents Time_DisplayMR As Label
    Friend WithEvents Label_TitleMR As Label
    Friend WithEvents Zones As Panel
    Friend WithEvents Time_DisplayZF As Label
    Friend WithEvents Label_TitleZF As Label
    Friend WithEvents Button_Later1ZF As Button
    Friend WithEvents Button_Later10ZF As Button
    Friend WithEvents Button_Earlier1ZF As Button
    Friend WithEvents Button_Earlier10ZF As Button
    Friend WithEvents Label_TitleZB As Label
    Friend WithEvents Time_DisplayZB As Label
    Friend WithEvents Button_Later1ZB As Button
    Friend WithEvents Button_Later10ZB As Button
    Friend WithEvents Button_Earlier1ZB As Button
    Friend WithEvents Button_Earlier10ZB As Button
    Friend WithEvents Fixed_Size_Objects As Panel
    Friend WithEvents Label_TitleFO As Label
    Friend WithEvents Time_DisplayFO As Label
    Friend WithEvents Button_Later1FO As Button
    Friend WithEvents Button_Later10FO As Button
    Friend WithEvents Button_Earlier1FO As Button
    Friend WithEvents Button_Earlier10FO As Button
    Friend WithEvents Duration_Display As Label
    Friend WithEvents Label_Title_Duration As Label
    Friend WithEvents Button_Less0_5PA As Button
    Friend WithEvents Button_Less1PA As Button
    Friend WithEvents Button_More0_5PA As Button
    Friend WithEvents Button_More1PA As Button
    Friend WithEvents Attempts_Display As Label
    Friend WithEvents Label_Attempts As Label
End Class
