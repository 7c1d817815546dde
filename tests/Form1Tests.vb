' Drives the real Form1 on the display through its controls and the events they raise.
Public Class Form1Tests

    Shared Function NewForm() As Biorritmes.Form1
        Dim f As New Biorritmes.Form1()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' A key as the control receives it from the keyboard (WM_CHAR).
    Shared Sub Press(c As Control, keys As String)
        For Each k In keys
            ' Each character goes through the control's own message handling, so the form's key
            ' handlers react exactly as they would to typing, and DoEvents lets any focus change
            ' or redraw that a key triggers finish before the next key.
            Dim m = Message.Create(c.Handle, &H102, New IntPtr(AscW(k)), IntPtr.Zero)
            ' WndProc is protected, so it is reached by reflection, and the invocation still
            ' dispatches to the control's override.
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {m})
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Returning Object lets callers read and set Value, Checked or Text through late binding
    ''' without casting to the control's type.
    ''' </summary>
    Shared Function Find(f As Form, name As String) As Object
        Return f.Controls(name)
    End Function

    Shared Function Points(f As Form, name As String) As Point()
        ' Reads a private point array from the form by name, so tests check the computed curve
        ' coordinates directly rather than inferring them from pixels.
        Return GetType(Biorritmes.Form1).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
    End Function

    ' The birth date, Enter, the name, Enter: as a user draws a chart.
    Shared Sub DrawChart(f As Form, birth As Date, reference As Date, name As String)
        ' The reference date is set before the birth date is confirmed, so the chart drawn on
        ' Enter already uses it.
        Find(f, "DataC").Value = reference
        Dim fechaN As Object = Find(f, "FechaN")
        fechaN.Value = birth
        ' Focus is needed because Enter on the birth date is what moves on to the name, as the
        ' keyboard test checks.
        fechaN.Focus()
        Application.DoEvents()
        Press(fechaN, ChrW(13))
        Press(Find(f, "tbNombre"), name & ChrW(13))
    End Sub

    Shared Function Canvas(f As Form) As Bitmap
        Dim c As Control = Find(f, "BioCanvas")
        Dim bmp As New Bitmap(c.Width, c.Height)
        c.DrawToBitmap(bmp, New Rectangle(0, 0, c.Width, c.Height))
        Return bmp
    End Function

    ' A curve's point at the days lived n: the midline less Height/2.6 x sin(2 pi x (n mod period) / period).
    Shared Function CurveY(f As Form, n As Integer, period As Integer) As Integer
        Dim h = Find(f, "BioCanvas").Height
        ' Int floors the midline while CInt rounds the offset; for 3652 days and period 23, 3652
        ' mod 23 is 18, so the sine of 2 pi x 18/23 is taken.
        Return Int(h / 2) - CInt(h / 2.6 * Math.Sin(2 * Math.PI * (n Mod period) / period))
    End Function

    <Fact>
    Sub StartOpensFormOneWithNoBoxTicked()
        Dim seen As Form = Nothing
        Dim ticked = -1
        ' On the first idle tick after the form appears, the handler records it, counts its ticked
        ' boxes and closes it, which ends the message loop the entry point started.
        Dim closeFirst As EventHandler = Sub(s, e)
                                             If seen Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                                                 seen = Application.OpenForms(0)
                                                 ticked = seen.Controls.OfType(Of CheckBox)().Count(Function(b) b.Checked)
                                                 seen.Close()
                                             End If
                                         End Sub
        AddHandler Application.Idle, closeFirst
        ' The entry point is called with no arguments, so it blocks here until the closing handler
        ' has run.
        GetType(Biorritmes.Form1).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        ' Removed so later tests that pump messages do not trigger it.
        RemoveHandler Application.Idle, closeFirst
        Assert.IsType(Of Biorritmes.Form1)(seen)
        Assert.Equal("Biorritmos", seen.Text)
        Assert.Equal(0, ticked)
    End Sub

    <Fact>
    Sub ChartShowsNameDaysAndCurvesAtTheReferenceDay()
        Using f = NewForm()
            ' Ten years including the leap days of 2020 and 2024 give 3650 + 2 = 3652 days; index
            ' 15 is day 16 of the reference month.
            DrawChart(f, New Date(2016, 12, 16), New Date(2026, 12, 16), "anna")
            Assert.Equal("ANNA", Find(f, "tbNombre").Text)
            Assert.Equal("3652 Dias vividos", Find(f, "lbDiasV").Text)
            For Each box In {"BoxFisic", "BoxMental", "BoxEmoc"}
                Assert.True(Find(f, box).Checked, box)
            Next
            Assert.Equal(CurveY(f, 3652, 23), Points(f, "PuntsF")(15).Y)
            Assert.Equal(CurveY(f, 3652, 28), Points(f, "PuntsE")(15).Y)
            Assert.Equal(CurveY(f, 3652, 33), Points(f, "PuntsM")(15).Y)
        End Using
    End Sub

    <Fact>
    Sub ChangingTheReferenceDateRecalculates()
        Using f = NewForm()
            ' Before the birth date has been left, then after a whole chart.
            Find(f, "FechaN").Value = New Date(2016, 12, 16)
            Find(f, "DataC").Value = New Date(2021, 12, 18)
            ' 2016-12-16 to 2021-12-18 is 1826 + 2 = 1828 days, checked at index 17 for day 18,
            ' before any Enter has been pressed.
            Assert.Equal(CurveY(f, 1828, 23), Points(f, "PuntsF")(17).Y)
            DrawChart(f, New Date(2016, 12, 16), New Date(2026, 12, 16), "anna")
            Find(f, "DataC").Value = New Date(2026, 12, 18)
            Application.DoEvents()
            ' Moving the reference two days on from 3652 gives 3654.
            Assert.Equal("3654 Dias vividos", Find(f, "lbDiasV").Text)
            Assert.Equal(CurveY(f, 3654, 23), Points(f, "PuntsF")(17).Y)
        End Using
    End Sub

    <Fact>
    Sub EveryCurveBoxRedrawsTheChartAtOnce()
        Using f = NewForm()
            DrawChart(f, New Date(2016, 12, 16), New Date(2026, 12, 16), "anna")
            Dim c As Control = Find(f, "BioCanvas"), onScreen As New Bitmap(1, 1)
            ' Each box's curve is sampled at index 5, day 6 of the month.
            For Each pair In {({"BoxMental", "PuntsM"}), ({"BoxIntu", "PuntsIn"}), ({"BoxPasion", "PuntsP"}), ({"BoxSabi", "PuntsS"})}
                Find(f, pair(0)).Checked = Not Find(f, pair(0)).Checked
                Application.DoEvents()
                Dim p = Points(f, pair(1))(5)
                Using g = Graphics.FromImage(onScreen)
                    ' Compares the real screen with an off-screen render of the canvas, so a
                    ' toggle that changes only the stored image without repainting fails.
                    g.CopyFromScreen(c.PointToScreen(p), Point.Empty, onScreen.Size)
                End Using
                Assert.Equal(Canvas(f).GetPixel(p.X, p.Y), onScreen.GetPixel(0, 0))
            Next
        End Using
    End Sub

    <Fact>
    Sub CurvesAreDrawnInTheirBoxColour()
        Using f = NewForm()
            DrawChart(f, New Date(2016, 12, 16), New Date(2026, 12, 16), "anna")
            For Each pair In {({"BoxFisic", "PuntsF"}), ({"BoxEmoc", "PuntsE"}), ({"BoxEsp", "PuntsEsp"}), ({"BoxIntu", "PuntsIn"})}
                For Each box In f.Controls.OfType(Of CheckBox)()
                    ' Leaves exactly the pair's box ticked so only its curve can colour the
                    ' sampled pixel.
                    box.Checked = box.Name = pair(0)
                Next
                Dim p = Points(f, pair(1))(5), boxColour As Color = Find(f, pair(0)).ForeColor
                Assert.Equal(boxColour.ToArgb(), Canvas(f).GetPixel(p.X, p.Y).ToArgb())
            Next
        End Using
    End Sub

    <Theory>
    <InlineData("2020-02-28", "2020-03-01", 2)>
    <InlineData("2019-12-31", "2020-01-01", 1)>
    Sub DayCountCrossesLeapFebruaryAndYearEnd(birth As String, reference As String, days As Integer)
        Using f = NewForm()
            DrawChart(f, Date.Parse(birth), Date.Parse(reference), "anna")
            Assert.Equal(days & " Dias vividos", Find(f, "lbDiasV").Text)
            Assert.Equal(CurveY(f, days, 23), Points(f, "PuntsF")(Date.Parse(reference).Day - 1).Y)
        End Using
    End Sub

    <Fact>
    Sub ReferenceColumnIsShadedOnlyOnceANameIsGiven()
        Using f = NewForm()
            DrawChart(f, New Date(2016, 12, 16), New Date(2026, 12, 16), "")
            ' Two pixels right of day 16, near the top edge, lies in the reference day's column
            ' but off its curve.
            Dim x = Points(f, "PuntsF")(15).X + 2
            Assert.Equal(Color.White.ToArgb(), Canvas(f).GetPixel(x, 5).ToArgb())
            Press(Find(f, "tbNombre"), "anna" & ChrW(13))
            Assert.Equal(Color.LightGray.ToArgb(), Canvas(f).GetPixel(x, 5).ToArgb())
        End Using
    End Sub

    <Fact>
    Sub KeyboardFiltersTheNameAndMovesBetweenFields()
        Using f = NewForm()
            Dim fechaN = Find(f, "FechaN"), nombre = Find(f, "tbNombre")
            fechaN.Focus()
            Press(fechaN, ChrW(13))
            Assert.True(nombre.Focused)
            ' The capital B and the digit 1 are dropped while lower-case letters, ñ included, are
            ' kept; the name is shown in capitals only after Enter, as the chart test shows.
            Press(nombre, "aB1" & ChrW(241) & "z")
            Assert.Equal("a" & ChrW(241) & "z", nombre.Text)
            Press(nombre, ChrW(27))
            Assert.True(fechaN.Focused)
            ' Escape on the birth date closes the form, so the Using block's later Dispose meets
            ' an already disposed form.
            Press(fechaN, ChrW(27))
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Sub RepaintDrawsTheGridThenTheStoredCurves()
        Using f = NewForm()
            DrawChart(f, New Date(2016, 12, 16), New Date(2026, 12, 16), "anna")
            Dim p = Points(f, "PuntsE")(3), bmp = Canvas(f)
            ' Row 2 in the curve point's column is a grey grid line, while the point's own pixel
            ' is neither background nor grid, so the curve is painted over the grid.
            Assert.Equal(Color.Gray.ToArgb(), bmp.GetPixel(p.X, 2).ToArgb())
            Assert.NotEqual(Color.White.ToArgb(), bmp.GetPixel(p.X, p.Y).ToArgb())
            Assert.NotEqual(Color.Gray.ToArgb(), bmp.GetPixel(p.X, p.Y).ToArgb())
        End Using
    End Sub

End Class
