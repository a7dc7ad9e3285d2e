Partial Class Picker
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lnkDay14 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay15 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay16 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay17 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay18 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay19 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay20 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay21 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay22 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay23 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay24 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay25 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay26 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay27 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay28 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay29 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay30 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay31 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay32 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay33 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay34 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay35 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay36 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay37 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay38 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay39 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay40 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay41 As GARTALIN.Windows.Forms.CButton
    Friend WithEvents lnkDay42 As GARTALIN.Windows.Forms.CButton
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
