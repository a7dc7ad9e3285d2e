Partial Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DayButton8 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton9 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton10 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton11 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton12 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton13 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton14 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton15 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton16 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton17 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton18 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton19 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton20 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton21 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton22 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton23 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton24 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton25 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton26 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton27 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton28 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton29 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton30 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton31 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton32 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton33 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton34 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton35 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton36 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton37 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton38 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton39 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton40 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton41 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DayButton42 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnGreg As GARTALIN.Windows.Forms.CButton
    Friend WithEvents HijriButton As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnJalali As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnEvents As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnSelected As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnToday As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnT As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
End Class
