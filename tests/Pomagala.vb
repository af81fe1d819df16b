Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Steps the tests share: a clean program folder, the start window, raising a control's events,
''' answering modal boxes, and reading what the PDF printer stand-in (stubs/printer.sh) printed.
''' </summary>
Module Pomagala
    ' Joined with the file names as the program joins them (under xunit it has no closing slash).
    Public ReadOnly Mapa As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Closes every form; with datoteke, also removes podatki1..5.txt for a first start.</summary>
    Sub Pocisti(Optional datoteke As Boolean = True)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        IzpisNalepk.My.MyProject.Forms.Zagon = Nothing
        tmpSprememba = "0"
        If datoteke Then
            For n = 1 To 5
                File.Delete(Mapa & "podatki" & n & ".txt")
            Next
        End If
    End Sub

    ''' <summary>Shows the start window, the same default instance the program starts with.</summary>
    Function Zazeni() As Zagon
        Dim z = IzpisNalepk.My.MyProject.Forms.Zagon
        z.Show()
        Return z
    End Function

    ''' <summary>Clicks a start window button, as a user can once it shows, and returns the form it opened.</summary>
    Function Odpri(Of T As Form)(gumb As Button) As T
        gumb.FindForm().Show()
        gumb.PerformClick()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Function Vrednosti(n As Integer) As String()
        Return File.ReadAllLines(Mapa & "podatki" & n & ".txt").Select(Function(l) l.Trim(""""c)).ToArray()
    End Function

    Sub Zamenjaj(n As Integer, indeks As Integer, vrednost As String)
        Dim vrstice = File.ReadAllLines(Mapa & "podatki" & n & ".txt")
        vrstice(indeks) = """" & vrednost & """"
        File.WriteAllLines(Mapa & "podatki" & n & ".txt", vrstice)
    End Sub

    ''' <summary>Raises an event through the control's own On... method, so the Handles clauses run.</summary>
    Sub Sprozi(c As Control, dogodek As String, Optional e As EventArgs = Nothing)
        Dim m = c.GetType().GetMethods(BindingFlags.NonPublic Or BindingFlags.Instance) _
            .First(Function(x) x.Name = "On" & dogodek AndAlso x.GetParameters().Length = 1)
        m.Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs akcija and answers every modal box it opens with the button named gumb. Returns the
    ''' texts of the boxes answered, in order.
    ''' </summary>
    Function Odgovori(gumb As String, akcija As Action) As List(Of String)
        Dim besedila As New List(Of String)
        Dim odgovorjeni As New HashSet(Of Form)
        Dim ura As New Timer With {.Interval = 200}
        AddHandler ura.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    Dim b = Gumbi(f).FirstOrDefault(Function(x) x.Text = gumb)
                    If b Is Nothing Then Continue For
                    Dim polje = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If odgovorjeni.Add(f) Then besedila.Add(If(polje Is Nothing, f.Text, polje.GetValue(f)))
                    ' Clicked after this tick returns, so a box that the click opens gets answered too;
                    ' a box whose own loop was not running yet is clicked again on the next tick.
                    f.BeginInvoke(New Action(AddressOf b.PerformClick))
                Next
            End Sub
        ura.Start()
        Try
            akcija()
        Finally
            ura.Dispose()
        End Try
        Return besedila
    End Function

    Private Function Gumbi(c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Gumbi(x)))
    End Function

    ''' <summary>
    ''' Clicks a printing form's Izpis, answers OK in the print dialog and waits for the PDF the
    ''' printer stand-in writes to $HOME/PDF. Returns its words with their left and top edges.
    ''' </summary>
    Function Natisni(izpis As Button) As List(Of Tuple(Of String, Double, Double))
        Dim pdf = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(pdf)
        Dim prej = Directory.GetFiles(pdf)
        Assert.Single(Odgovori("OK", AddressOf izpis.PerformClick))
        Dim novo As String = Nothing
        For i = 1 To 120
            Threading.Thread.Sleep(500)
            novo = Directory.GetFiles(pdf).Except(prej).FirstOrDefault()
            If novo IsNot Nothing AndAlso New FileInfo(novo).Length > 0 Then Exit For
        Next
        Assert.NotNull(novo)
        Threading.Thread.Sleep(1000)
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-bbox """ & novo & """ -") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim html = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return Regex.Matches(html, "<word xMin=""([\d.]+)"" yMin=""([\d.]+)""[^>]*>([^<]*)</word>").Cast(Of Match)() _
            .Select(Function(m) Tuple.Create(m.Groups(3).Value, Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture),
                                               Double.Parse(m.Groups(2).Value, Globalization.CultureInfo.InvariantCulture))).ToList()
    End Function
End Module

''' <summary>Each test begins with a first start of the program and closes every form after.</summary>
Public MustInherit Class PrviZagon
    Implements IDisposable

    Protected ReadOnly z As Zagon

    Public Sub New()
        Pocisti()
        z = Zazeni()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Pocisti()
    End Sub
End Class
