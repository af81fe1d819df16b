Partial Class izpisMP
    Inherits System.Windows.Forms.Form

    Protected Friend WithEvents Levo As System.Windows.Forms.TextBox
    Protected Friend WithEvents Zgoraj As System.Windows.Forms.TextBox
    Protected Friend WithEvents Visina As System.Windows.Forms.TextBox
    Protected Friend WithEvents Sirina As System.Windows.Forms.TextBox
    Protected Friend WithEvents TelefonV As System.Windows.Forms.TextBox
    Protected Friend WithEvents TelefonL As System.Windows.Forms.TextBox
    Protected Friend WithEvents PostaV As System.Windows.Forms.TextBox
    Protected Friend WithEvents PostaL As System.Windows.Forms.TextBox
    Protected Friend WithEvents NaslovV As System.Windows.Forms.TextBox
    Protected Friend WithEvents NaslovL As System.Windows.Forms.TextBox
    Protected Friend WithEvents NazivV As System.Windows.Forms.TextBox
    Protected Friend WithEvents NazivL As System.Windows.Forms.TextBox
    Protected Friend WithEvents VrstaV As System.Windows.Forms.TextBox
    Protected Friend WithEvents VrstaL As System.Windows.Forms.TextBox
    Protected Friend WithEvents TezaV As System.Windows.Forms.TextBox
End Class
