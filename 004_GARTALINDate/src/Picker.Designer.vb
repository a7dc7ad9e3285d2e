Partial Class Picker
    Inherits System.Windows.Forms.UserControl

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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tblToday As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DToday As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton1 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton2 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DPrevMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents DNextMonth As GARTALIN.Windows.Forms.CButton
    Friend WithEvents tblMonth As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GlassButton4 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents GlassButton3 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnT As GARTALIN.Windows.Forms.CButton
End Class
