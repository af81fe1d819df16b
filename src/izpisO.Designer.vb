<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class izpisO
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Datum As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lot As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Vrsta As System.Windows.Forms.ComboBox
    Friend WithEvents Teza As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Posta As System.Windows.Forms.TextBox
    Friend WithEvents Naslov As System.Windows.Forms.TextBox
    Friend WithEvents Naziv As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TelefonP As System.Windows.Forms.CheckBox
    Friend WithEvents PostaP As System.Windows.Forms.CheckBox
    Friend WithEvents NaslovP As System.Windows.Forms.CheckBox
    Friend WithEvents NazivP As System.Windows.Forms.CheckBox
    Friend WithEvents VrstaP As System.Windows.Forms.CheckBox
    Friend WithEvents TezaP As System.Windows.Forms.CheckBox
    Friend WithEvents LotP As System.Windows.Forms.CheckBox
    Friend WithEvents DatumP As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Zapri As System.Windows.Forms.Button
    Friend WithEvents Izpis As System.Windows.Forms.Button
    Dim printFont As System.Drawing.Font
    Dim pisavaTNR9 As System.Drawing.Font
    Dim pisavaTNR10 As System.Drawing.Font
    Dim pisavaTNR18 As System.Drawing.Font
    Dim pisavaDatum As System.Drawing.Font
    Dim pisavaLot As System.Drawing.Font
    Dim pisavaAlk As System.Drawing.Font
    Dim pisavaTeza As System.Drawing.Font
    Dim pisavaVrsta As System.Drawing.Font
    Dim pisavaNaziv As System.Drawing.Font
    Dim pisavaNaslov As System.Drawing.Font
    Dim pisavaPosta As System.Drawing.Font
    Dim pisavaTelefon As System.Drawing.Font
    Dim streamToPrint As System.IO.StreamReader
    Friend WithEvents Shrani As System.Windows.Forms.Button
    Friend WithEvents DatumPis As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LotVel As System.Windows.Forms.ComboBox
    Friend WithEvents LotPis As System.Windows.Forms.ComboBox
    Friend WithEvents VrstaVel As System.Windows.Forms.ComboBox
    Friend WithEvents VrstaPis As System.Windows.Forms.ComboBox
    Friend WithEvents TezaVel As System.Windows.Forms.ComboBox
    Friend WithEvents TezaPis As System.Windows.Forms.ComboBox
    Friend WithEvents NaslovVel As System.Windows.Forms.ComboBox
    Friend WithEvents NaslovPis As System.Windows.Forms.ComboBox
    Friend WithEvents NazivVel As System.Windows.Forms.ComboBox
    Friend WithEvents NazivPis As System.Windows.Forms.ComboBox
    Friend WithEvents TelefonVel As System.Windows.Forms.ComboBox
    Friend WithEvents TelefonPis As System.Windows.Forms.ComboBox
    Friend WithEvents PostaVel As System.Windows.Forms.ComboBox
    Friend WithEvents PostaPis As System.Windows.Forms.ComboBox
    Friend WithEvents Alk As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents AlkVel As System.Windows.Forms.ComboBox
    Friend WithEvents AlkPis As System.Windows.Forms.ComboBox
    Friend WithEvents AlkP As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DatumVel As System.Windows.Forms.ComboBox
    Friend WithEvents Vrsta1Vel As System.Windows.Forms.ComboBox
    Friend WithEvents Vrsta1Pis As System.Windows.Forms.ComboBox
    Friend WithEvents Vrsta1P As System.Windows.Forms.CheckBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Vrsta1 As System.Windows.Forms.ComboBox
End Class
