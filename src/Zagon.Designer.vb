<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zagon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Zagon))
        Me.Liker = New System.Windows.Forms.Button
        Me.Pomoc = New System.Windows.Forms.Button
        Me.Zapri = New System.Windows.Forms.Button
        Me.Velike = New System.Windows.Forms.Button
        Me.Obesanke = New System.Windows.Forms.Button
        Me.Srednje = New System.Windows.Forms.Button
        Me.Male = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Liker
        '
        Me.Liker.Location = New System.Drawing.Point(135, 188)
        Me.Liker.Name = "Liker"
        Me.Liker.Size = New System.Drawing.Size(168, 38)
        Me.Liker.TabIndex = 4
        Me.Liker.Text = "LIKER, ŽGANJE, MEDICA"
        Me.Liker.UseVisualStyleBackColor = True
        '
        'Pomoc
        '
        Me.Pomoc.Location = New System.Drawing.Point(38, 238)
        Me.Pomoc.Name = "Pomoc"
        Me.Pomoc.Size = New System.Drawing.Size(168, 38)
        Me.Pomoc.TabIndex = 5
        Me.Pomoc.Text = "Pomoč za nastavitev nalepke"
        Me.Pomoc.UseVisualStyleBackColor = True
        '
        'Zapri
        '
        Me.Zapri.Location = New System.Drawing.Point(235, 238)
        Me.Zapri.Name = "Zapri"
        Me.Zapri.Size = New System.Drawing.Size(168, 38)
        Me.Zapri.TabIndex = 6
        Me.Zapri.Text = "Zapri"
        Me.Zapri.UseVisualStyleBackColor = True
        '
        'Velike
        '
        Me.Velike.Location = New System.Drawing.Point(135, 12)
        Me.Velike.Name = "Velike"
        Me.Velike.Size = New System.Drawing.Size(168, 38)
        Me.Velike.TabIndex = 0
        Me.Velike.Text = "Izpis nalepke - VELIKE"
        Me.Velike.UseVisualStyleBackColor = True
        '
        'Obesanke
        '
        Me.Obesanke.Location = New System.Drawing.Point(135, 144)
        Me.Obesanke.Name = "Obesanke"
        Me.Obesanke.Size = New System.Drawing.Size(168, 38)
        Me.Obesanke.TabIndex = 3
        Me.Obesanke.Text = "OBEŠANKE"
        Me.Obesanke.UseVisualStyleBackColor = True
        '
        'Srednje
        '
        Me.Srednje.Location = New System.Drawing.Point(135, 56)
        Me.Srednje.Name = "Srednje"
        Me.Srednje.Size = New System.Drawing.Size(168, 38)
        Me.Srednje.TabIndex = 1
        Me.Srednje.Text = "Izpis nalepke - SREDNJE"
        Me.Srednje.UseVisualStyleBackColor = True
        '
        'Male
        '
        Me.Male.Location = New System.Drawing.Point(135, 100)
        Me.Male.Name = "Male"
        Me.Male.Size = New System.Drawing.Size(168, 38)
        Me.Male.TabIndex = 2
        Me.Male.Text = "Izpis nalepke - MALE"
        Me.Male.UseVisualStyleBackColor = True
        '
        'Zagon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 297)
        Me.ControlBox = False
        Me.Controls.Add(Me.Male)
        Me.Controls.Add(Me.Srednje)
        Me.Controls.Add(Me.Obesanke)
        Me.Controls.Add(Me.Velike)
        Me.Controls.Add(Me.Zapri)
        Me.Controls.Add(Me.Pomoc)
        Me.Controls.Add(Me.Liker)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Zagon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nalepke"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Liker As System.Windows.Forms.Button
    Friend WithEvents Pomoc As System.Windows.Forms.Button
    Friend WithEvents Zapri As System.Windows.Forms.Button
    Friend WithEvents Velike As System.Windows.Forms.Button
    Friend WithEvents Obesanke As System.Windows.Forms.Button
    Friend WithEvents Srednje As System.Windows.Forms.Button
    Friend WithEvents Male As System.Windows.Forms.Button
End Class
