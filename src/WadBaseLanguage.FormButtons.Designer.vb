Partial Class WadBaseLanguage
    Inherits System.Windows.Forms.Form

    Friend WithEvents PushButton1 As Controls1.PushButton
    Friend WithEvents PushButton2 As Controls1.PushButton
    Friend WithEvents PushButton3 As Controls1.PushButton
    Friend WithEvents PushButton4 As Controls1.PushButton
    Friend WithEvents PushButton5 As Controls1.PushButton
    Friend WithEvents PushButton6 As Controls1.PushButton
    Friend WithEvents PushButton7 As Controls1.PushButton
    Friend WithEvents PushButton8 As Controls1.PushButton
    Friend WithEvents PushButton9 As Controls1.PushButton
    Friend WithEvents PushButton10 As Controls1.PushButton
    Friend WithEvents PushButton11 As Controls1.PushButton
    Friend WithEvents PushButton12 As Controls1.PushButton
    Friend WithEvents PushButton13 As Controls1.PushButton
    Friend WithEvents PushButton14 As Controls1.PushButton
    Friend WithEvents PushButton15 As Controls1.PushButton
    Friend WithEvents PushButton16 As Controls1.PushButton
    Friend WithEvents PushButton17 As Controls1.PushButton
    Friend WithEvents PushButton18 As Controls1.PushButton
    Friend WithEvents PushButton19 As Controls1.PushButton
    Friend WithEvents PushButton20 As Controls1.PushButton
    Friend WithEvents PushButton21 As Controls1.PushButton
    Friend WithEvents PushButton22 As Controls1.PushButton
    Friend WithEvents PushButton23 As Controls1.PushButton
    Friend WithEvents PushButton24 As Controls1.PushButton
    Friend WithEvents PushButton25 As Controls1.PushButton
    Friend WithEvents PushButton26 As Controls1.PushButton
    Friend WithEvents PushButton27 As Controls1.PushButton
    Friend WithEvents PushButton28 As Controls1.PushButton
    Friend WithEvents PushButton29 As Controls1.PushButton
    Friend WithEvents PushButton30 As Controls1.PushButton
    Friend WithEvents PushButton31 As Controls1.PushButton
    Friend WithEvents PushButton32 As Controls1.PushButton
    Friend WithEvents PushButton33 As Controls1.PushButton
    Friend WithEvents PushButton34 As Controls1.PushButton
    Friend WithEvents PushButton35 As Controls1.PushButton
    Friend WithEvents PushButton36 As Controls1.PushButton
    Friend WithEvents PushButton37 As Controls1.PushButton
    Friend WithEvents PushButton38 As Controls1.PushButton
    Friend WithEvents PushButton39 As Controls1.PushButton
    Friend WithEvents PushButton40 As Controls1.PushButton
    Friend WithEvents PushButton41 As Controls1.PushButton
    Friend WithEvents PushButton42 As Controls1.PushButton
End Class
