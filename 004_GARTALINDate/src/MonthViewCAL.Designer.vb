Partial Class MonthViewCAL
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btnDay8 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay9 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay10 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay11 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay12 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay13 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay14 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay15 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay16 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay17 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay18 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay19 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay20 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay21 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay22 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay23 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay24 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay25 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay26 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay27 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay28 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay29 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay30 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay31 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay32 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay33 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay34 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay35 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay36 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay37 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay38 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay39 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay40 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay41 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents btnDay42 As GARTALIN.Windows.Forms.CButton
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
