''' <summary>
''' Draws a month-wide chart of sine curves with periods from 23 to 53 days, counted from a birth
''' date (FechaN) to each day of the month that holds a reference date (DataC). Recalcular fills ten
''' shared 33-point arrays from the day count and then draws them. DibujaBios, which the Paint
''' handler also runs, lays down the grid through PreparaGrafico and strokes each curve whose check
''' box is set. A change to any check box, a new reference date, or validating the name box triggers
''' Recalcular. Seven curves come from the Bio functions, and three are point-wise averages of two
''' of them.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Each array holds 33 points (indices 0 to 32), one per column edge. Recalcular writes them
    ''' and DibujaBios reads them on every repaint.
    ''' </summary>
    Dim PuntsF(32) As Point
    Dim PuntsM(32) As Point
    Dim PuntsE(32) As Point
    Dim PuntsP(32) As Point
    Dim PuntsD(32) As Point
    Dim PuntsS(32) As Point
    Dim PuntsIn(32) As Point
    Dim PuntsEst(32) As Point
    Dim PuntsAu(32) As Point
    Dim PuntsEsp(32) As Point
    Dim b As Integer
    ''' <summary>
    ''' Copied from FechaN when that control is validated.
    ''' </summary>
    Dim DiaN As Integer
    Dim MesN As Integer
    Dim AnyN As Integer
    Dim DataCalc As Date

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub PreparaGrafico(ByVal Grafic As Graphics)
        On Error GoTo L0
        Dim DiaActual As Integer
        Dim espectre As Pen = Nothing
        Dim TocX As Integer
        Dim TocY As Integer
        Dim tGris As Brush = Nothing

        ' Splits the width into 31 day columns. Assigning the Double quotient to an Integer rounds
        ' it, so the grid can end a few pixels short of or past the right edge.
        TocX = BioCanvas.Width / 31
        TocY = BioCanvas.Height / 2
        Grafic.Clear(Color.White)

        ' Runs 32 passes (0 to 31), one vertical line per column start, and redraws the horizontal
        ' midline in every pass.
        For DiaActual = 0 To 31
            ' The column for day d of DataC spans from (d-1)*TocX to d*TocX, and it is shaded only
            ' once a name has been entered.
            If DiaActual + 1 = DataC.Value.Day Then
                If tbNombre.Text <> Nothing Then
                    espectre = New Pen(Color.Black, 1)
                    tGris = New SolidBrush(Color.LightGray)
                    Grafic.FillRectangle(tGris, DiaActual * TocX, 0, TocX, BioCanvas.Height)
                    Grafic.DrawRectangle(espectre, DiaActual * TocX, 0, TocX, BioCanvas.Height)
                Else
                    espectre = New Pen(Color.Gray, 1)
                End If
            Else
                espectre = New Pen(Color.Gray, 1)
            End If

            ' The highlighted day's left line is black, and every other column line is gray.
            Grafic.DrawLine(espectre, DiaActual * TocX, 0, DiaActual * TocX, BioCanvas.Height)
            espectre = New Pen(Color.Gray, 1)
            Grafic.DrawLine(espectre, 0, TocY, BioCanvas.Width, TocY)
        Next


        Exit Sub
L0:     MsgBox(Err.Number & Err.Description & Err.Erl)
    End Sub
    ''' <summary>
    ''' Each Bio function returns a scaled sine of day count u with its own period, using amplitude
    ''' Height/2.6 so the peaks stay inside half the height. For example, with Height 260 and u = 29
    ''' in BioE, 29 Mod 28 = 1, sin(2π/28) ≈ 0.223, and times 100 that gives 22. A negative u gives
    ''' a negative remainder, which still lands on the same sine value.
    ''' </summary>
    Private Function BioF(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 23) * 2 * Math.PI / 23)
    End Function
    Private Function BioE(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 28) * 2 * Math.PI / 28)
    End Function
    Private Function BioI(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 33) * 2 * Math.PI / 33)
    End Function
    Private Function BioIntu(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 38) * 2 * Math.PI / 38)
    End Function
    Private Function BioEst(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 43) * 2 * Math.PI / 43)
    End Function
    Private Function BioAutoCons(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 48) * 2 * Math.PI / 48)
    End Function
    Private Function BioEsp(ByVal u As Integer) As Integer
        Return BioCanvas.Height / 2.6 * Math.Sin((u Mod 53) * 2 * Math.PI / 53)
    End Function

    Private Sub BioCanvas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BioCanvas.Paint
        Call DibujaBios(e.Graphics)

    End Sub
    ''' <summary>
    ''' Draw order decides overlap, so later curves such as the magenta one are painted over earlier
    ''' ones. DrawCurve passes a cardinal spline through all 33 points.
    ''' </summary>
    Private Sub DibujaBios(ByVal Grafic As Graphics)
        On Error GoTo L0
        Dim espectre As Pen = Nothing


        Grafic.Clear(Color.White)
        Call PreparaGrafico(Grafic)
        If BoxFisic.Checked Then
            espectre = New Pen(Color.Blue, 1)
            Grafic.DrawCurve(espectre, PuntsF)
        End If
        If BoxMental.Checked Then
            espectre = New Pen(Color.Green, 1)
            Grafic.DrawCurve(espectre, PuntsM)
        End If
        If BoxEmoc.Checked Then
            espectre = New Pen(Color.Red, 1)
            Grafic.DrawCurve(espectre, PuntsE)
        End If
        If BoxPasion.Checked Then
            espectre = New Pen(Color.Salmon, 1)
            Grafic.DrawCurve(espectre, PuntsP)

        End If

        If BoxDomini.Checked Then
            espectre = New Pen(Color.CornflowerBlue, 1)
            Grafic.DrawCurve(espectre, PuntsD)

        End If

        If BoxSabi.Checked Then
            espectre = New Pen(Color.Khaki, 1)
            Grafic.DrawCurve(espectre, PuntsS)

        End If

        If BoxIntu.Checked Then
            espectre = New Pen(Color.FromArgb(192, 64, 0), 1)
            Grafic.DrawCurve(espectre, PuntsIn)

        End If

        If BoxEst.Checked Then
            espectre = New Pen(Color.Aqua, 1)
            Grafic.DrawCurve(espectre, PuntsEst)

        End If

        If BoxAutoC.Checked Then
            espectre = New Pen(Color.Yellow, 1)
            Grafic.DrawCurve(espectre, PuntsAu)

        End If

        If BoxEsp.Checked Then
            espectre = New Pen(Color.Magenta, 1)
            Grafic.DrawCurve(espectre, PuntsEsp)

        End If

        Exit Sub
L0:     MsgBox(Err.Number & Err.Description & Err.Erl)
    End Sub
    Private Sub Recalcular(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo L0
        Dim TocX As Integer
        Dim i As Integer
        Dim yy As Integer
        Dim dcalc As Integer
        Dim Grafic As Graphics


        ' Must match PreparaGrafico's column width so the points line up with the grid lines.
        TocX = BioCanvas.Width / 31
        ' The difference of the two Dn day numbers is the count of days from the birth date to the
        ' reference date.
        dcalc = Dn(DataC.Value.Year, DataC.Value.Month, DataC.Value.Day) - Dn(FechaN.Value.Year, FechaN.Value.Month, FechaN.Value.Day)
        lbDiasV.Text = dcalc & " Dias vividos"
        ' Day of life at the first of the reference month, from the same birth date as the label.
        i = Dn(DataC.Value.Year, DataC.Value.Month, 1) - Dn(FechaN.Value.Year, FechaN.Value.Month, FechaN.Value.Day)

        ' Point yy sits on the left line of the column for day yy+1 and takes that day's count i.
        ' Point 32 lies one column past the grid.
        For yy = 0 To 32
            PuntsM(yy).X = yy * TocX
            PuntsE(yy).X = PuntsM(yy).X
            PuntsF(yy).X = PuntsE(yy).X
            PuntsIn(yy).X = PuntsF(yy).X
            PuntsEst(yy).X = PuntsIn(yy).X
            PuntsAu(yy).X = PuntsEst(yy).X
            PuntsEsp(yy).X = PuntsAu(yy).X
            PuntsP(yy).X = PuntsEsp(yy).X
            PuntsD(yy).X = PuntsP(yy).X
            PuntsS(yy).X = PuntsD(yy).X
            ' The value is subtracted from the midline because screen Y grows downward, so
            ' positive sine values plot above the axis.
            PuntsF(yy).Y = Int(BioCanvas.Height / 2) - BioF(i)
            PuntsE(yy).Y = Int(BioCanvas.Height / 2) - BioE(i)
            PuntsM(yy).Y = Int(BioCanvas.Height / 2) - BioI(i)
            ' These three curves average the Y pixels of two primary curves, so they must come
            ' after F, E and M are set for this yy.
            PuntsP(yy).Y = (PuntsF(yy).Y + PuntsE(yy).Y) / 2
            PuntsD(yy).Y = (PuntsM(yy).Y + PuntsF(yy).Y) / 2
            PuntsS(yy).Y = (PuntsE(yy).Y + PuntsM(yy).Y) / 2
            PuntsIn(yy).Y = Int(BioCanvas.Height / 2) - BioIntu(i)
            PuntsEst(yy).Y = Int(BioCanvas.Height / 2) - BioEst(i)
            PuntsAu(yy).Y = Int(BioCanvas.Height / 2) - BioAutoCons(i)
            PuntsEsp(yy).Y = Int(BioCanvas.Height / 2) - BioEsp(i)
            i = i + 1
        Next
        ' Draws at once with a temporary Graphics that is disposed here. The Paint handler later
        ' redraws from the same arrays.
        Grafic = BioCanvas.CreateGraphics
        DibujaBios(Grafic)
        Grafic.Dispose()

        Exit Sub
L0:     MsgBox(Err.Number & Err.Description & Err.Erl)
    End Sub
    ''' <summary>
    ''' Returns a day number for a date and is used only in differences. Months count from March: y
    ''' is 2 for January and February and 1 otherwise, which puts those months at the end of the
    ''' prior year so a leap day comes last. For example, 2000-02-29 gives Int(99*365.25 +
    ''' Int(12*30.59+29)) = 36555 and 2000-03-01 gives Int(100*365.25 + 31) = 36556, one day apart.
    ''' </summary>
    Private Function Dn(ByVal Any As Integer, ByVal Mes As Integer, ByVal Dia As Integer) As Integer
        Dim y As Integer
        Dim DiasAnt As Integer

        y = Int((22 - Mes) / 10)
        DiasAnt = Int((y * 12 + Mes - 14) * 30.59 + Dia)

        Return Int((Any - 1899 - y) * 365.25 + DiasAnt)
    End Function
    ''' <summary>
    ''' Every curve box recalculates when it changes.
    ''' </summary>
    Private Sub BoxFisic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BoxEmoc.CheckedChanged, BoxFisic.CheckedChanged, BoxEst.CheckedChanged, BoxEsp.CheckedChanged, BoxAutoC.CheckedChanged, BoxDomini.CheckedChanged, BoxMental.CheckedChanged, BoxIntu.CheckedChanged, BoxPasion.CheckedChanged, BoxSabi.CheckedChanged
        Call Recalcular(sender, e)
    End Sub
    Private Sub DataC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataC.ValueChanged
        Call Recalcular(sender, e)
    End Sub
    ''' <summary>
    ''' Only stores the date parts and does not redraw, so a new birth date appears the next time
    ''' Recalcular runs.
    ''' </summary>
    Private Sub FechaN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FechaN.Validated
        DiaN = FechaN.Value.Day
        MesN = FechaN.Value.Month
        AnyN = FechaN.Value.Year

    End Sub
    Private Sub FechaN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FechaN.KeyPress
        ' Enter moves on to the name box, and Escape closes the form.
        If e.KeyChar = ChrW(Keys.Enter) Then tbNombre.Focus()
        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close()

    End Sub
    ''' <summary>
    ''' Only codes 97 to 122 and 241 are typed. Escape returns to the birth date and Enter validates
    ''' at once. Setting Handled drops every other key, including uppercase letters.
    ''' </summary>
    Private Sub tbNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNombre.KeyPress
        Dim keyAscii As Integer
        keyAscii = AscW(e.KeyChar)
        If keyAscii = System.Windows.Forms.Keys.Escape Then
            FechaN.Focus()
        ElseIf keyAscii = System.Windows.Forms.Keys.Enter Then
            Call tbNombre_Validated(sender, e)
        ElseIf keyAscii >= 97 And keyAscii <= 122 Then
        ElseIf keyAscii = 241 Then
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub tbNombre_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNombre.Validated
        tbNombre.Text = UCase(tbNombre.Text)
        ' Setting Fisic, Mental and Emoc fires CheckedChanged, so Recalcular also runs from there
        ' before the explicit call.
        BoxFisic.Checked = True
        BoxMental.Checked = True
        BoxEmoc.Checked = True
        Recalcular(sender, e)

    End Sub

End Class
