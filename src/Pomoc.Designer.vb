<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pomoc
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Zapri = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.IzpisNalepk.My.Resources.nalepkaN
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(417, 250)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(445, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 250)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nastavitev odmika robu: Levo in Zgoraj povesta, kje na listu se začne prva nalepka (v cm)." & vbCrLf & vbCrLf & _
            "Dimenzije nalepke: Širina in Višina ene nalepke (v cm)." & vbCrLf & vbCrLf & _
            "Število nalepk: Vodoravno in Navpično, koliko nalepk je na listu po širini in po višini (cela števila)." & vbCrLf & vbCrLf & _
            "Pozicija polj: Levo in Zgoraj sta odmik vsakega polja od roba nalepke (v cm). Polje se natisne, če je obkljukan Izpišem. Pisava in Velikost določata črke polja." & vbCrLf & vbCrLf & _
            "Shrani shrani nastavitev nalepke, Izpis jo shrani in natisne."
        '
        'Zapri
        '
        Me.Zapri.Location = New System.Drawing.Point(607, 274)
        Me.Zapri.Name = "Zapri"
        Me.Zapri.Size = New System.Drawing.Size(168, 38)
        Me.Zapri.TabIndex = 2
        Me.Zapri.Text = "Zapri"
        Me.Zapri.UseVisualStyleBackColor = True
        '
        'Pomoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.Zapri)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Pomoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pomoč za nastavitev nalepke"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Zapri As System.Windows.Forms.Button
End Class
