''' <summary>
''' A Windows Forms control that shows one selected date in the Persian calendar as a single
''' centered line of text, painted into lstRoozha by its DrawItem handler. Every way of changing the
''' date ends in BoroBeTarikh: arrow and page keys in the list, the year/month/day panel, the
''' day-offset panel, and public calls. BoroBeTarikh validates the year, month and day, stores them
''' in the shared selected-date fields, repaints item 0, writes the date to Tag and raises
''' TaghirTarikh. Day and week steps go through Gregorian dates and DateConvertor.MiladiToShamsi.
''' Month and year steps change the Persian fields directly and rely on BarresyTarikhEntekhaby to
''' pull an overflowing day back into range. Today's date is read once when the control is created
''' and is read again only by DoBarehHesabKon.
''' </summary>
Public Class DatePicker
    ''' <summary>
    ''' Text placed in front of the weekday in the displayed line; with Nothing, concatenation
    ''' treats it as an empty string.
    ''' </summary>
    Private MatnKanarTarikh As String = Nothing
    <System.ComponentModel.Category("Roozha"), System.ComponentModel.Description("متن کنار تاریخ؟")> Public Property StringKenarTarikh() As String
        Get
            Return MatnKanarTarikh
        End Get
        Set(ByVal Value As String)
            MatnKanarTarikh = Value
        End Set
    End Property
    ''' <summary>
    ''' Upper and lower year limits; BarresyTarikhEntekhaby clamps to them, and the month and year
    ''' steps refuse to move past them.
    ''' </summary>
    Private Const BishinehySal As Integer = 9369
    Private Const KaminehySal As Integer = 1000
    Public Event TaghirTarikh(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer)
    Public Event TarikhEntekhabShod(ByVal Sal As Integer, ByVal Mah As Integer, ByVal Rooz As Integer)
    ''' <summary>
    ''' Raised from lstRoozha_KeyDown by F3, F2 and Enter respectively, each carrying the selected
    ''' year, month and day.
    ''' </summary>
    Public Event DarkhastMoadel(ByVal s As Integer, ByVal m As Integer, ByVal r As Integer)
    Public Event NamyeshMonasebatHa(ByVal s As Integer, ByVal m As Integer, ByVal r As Integer)
    Public Event BoroBePayamGozary(ByVal s As Integer, ByVal m As Integer, ByVal r As Integer)
    ''' <summary>
    ''' Indexed by month minus one, so month 1 reads entry 0.
    ''' </summary>
    Private NamMahShamsi = New String() {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"}
    ''' <summary>
    ''' Ordered to match Weekday with Saturday as the first day: Weekday returns 1 for Saturday,
    ''' which maps to index 0.
    ''' </summary>
    Private NamHafteh = New String() {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنج شنبه", "جمعه"}
    Private TarikhShamsi As New Globalization.PersianCalendar
    ''' <summary>
    ''' Today's Persian day, month and year, captured when the control is constructed;
    ''' BoroBeTarikh() and the Space keys jump to these values, so they go stale unless
    ''' DoBarehHesabKon runs.
    ''' </summary>
    Private RoozJary As Integer = TarikhShamsi.GetDayOfMonth(Now())
    Private MahJary As Integer = TarikhShamsi.GetMonth(Now())
    Private SalJary As Integer = TarikhShamsi.GetYear(Now())
    ''' <summary>
    ''' Selected date, shared by every navigation method; all three stay 0 until the first
    ''' BoroBeTarikh call, which Load makes.
    ''' </summary>
    Public RoozEntekhaby As Integer = 0
    Public MahEntekhaby As Integer = 0
    Public SalEntekhaby As Integer = 0
    ''' <summary>
    ''' Centering and national-digit settings are applied in DatePicker_Load before the first paint.
    ''' </summary>
    Private Format As New StringFormat
    ''' <summary>
    ''' Re-reads today from the clock and then jumps to it, so a control left open across midnight
    ''' can catch up.
    ''' </summary>
    Public Sub DoBarehHesabKon()
        SalJary = TarikhShamsi.GetYear(Now())
        MahJary = TarikhShamsi.GetMonth(Now())
        RoozJary = TarikhShamsi.GetDayOfMonth(Now())
        BoroBeTarikh()
    End Sub
    ''' <summary>
    ''' Expects day/month/year separated by slashes, the same layout BoroBeTarikh writes to Tag; for
    ''' example "15/7/1402" selects day 15 of month 7 in 1402. Fewer than three integer parts makes
    ''' the indexing or CInt throw.
    ''' </summary>
    Public Sub BoroBeTarikh(ByVal TarikhVorody As String)
        Dim Tarikh() As String = Split(TarikhVorody, "/")
        RoozEntekhaby = CInt(Tarikh(0))
        MahEntekhaby = CInt(Tarikh(1))
        SalEntekhaby = CInt(Tarikh(2))
        BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
    End Sub
    ''' <summary>
    ''' Central navigation routine; the other methods in this control change the date only through
    ''' it.
    ''' </summary>
    Public Sub BoroBeTarikh(Optional ByVal s As Integer = Nothing, Optional ByVal m As Integer = Nothing, Optional ByVal r As Integer = Nothing)
        ' An Integer compared with Nothing is compared with 0, so a 0 argument means "use today's
        ' part". For example BoroBeTarikh(1402, 0, 0) keeps today's month and day but moves to
        ' 1402.
        If s = Nothing Then s = SalJary
        If m = Nothing Then m = MahJary
        If r = Nothing Then r = RoozJary
        SalEntekhaby = s
        MahEntekhaby = m
        RoozEntekhaby = r
        ' Must run before the Date constructor below, which throws on an out-of-range year or day.
        BarresyTarikhEntekhaby()
        Dim T As Date
        T = New Date(SalEntekhaby, MahEntekhaby, RoozEntekhaby, New Globalization.PersianCalendar)
        ' The whole date lives in item 0 as one string: prefix, weekday, day, month name, the word
        ' for month, then the year.
        lstRoozha.Items(0) = MatnKanarTarikh & " " & NamHafteh(Weekday(T, FirstDayOfWeek.Saturday) - 1) & " " & RoozEntekhaby.ToString & " " & NamMahShamsi(MahEntekhaby - 1) & " " & "ماه" & " " & SalEntekhaby.ToString
        ' Paints right away through a temporary Graphics rather than waiting for a repaint; the
        ' Graphics is disposed after drawing.
        Dim Item As New DrawItemEventArgs(lstRoozha.CreateGraphics(), lstRoozha.Font, lstRoozha.GetItemRectangle(0), 0, DrawItemState.HotLight)
        ' ItemHeight is kept within 255, the largest value a ListBox accepts, so item 0 fills as
        ' much of the list as it can.
        If lstRoozha.Height > 255 Then lstRoozha.ItemHeight = 255 Else lstRoozha.ItemHeight = lstRoozha.Height
        lstRoozha_DrawItem(Me, Item)
        Item.Graphics.Dispose()
        lstRoozha.SelectedIndex = 0
        ' Tag holds the date as day/month/year, which BoroBeTarikh(String) can read back.
        Tag = RoozEntekhaby.ToString & "/" & MahEntekhaby.ToString & "/" & SalEntekhaby.ToString
        RaiseEvent TaghirTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
    End Sub
    ''' <summary>
    ''' Clamps only when the date fails to build. The year goes into the range 1000 to 9369, and the
    ''' day goes to the month's last day. For example, month 7 has 30 days, so day 31 becomes day
    ''' 30. The month is not adjusted here.
    ''' </summary>
    Private Sub BarresyTarikhEntekhaby()
        Dim T As Date
        Try
            T = New Date(SalEntekhaby, MahEntekhaby, RoozEntekhaby, New Globalization.PersianCalendar)
        Catch ex As Exception
            If SalEntekhaby > BishinehySal Then SalEntekhaby = BishinehySal Else If SalEntekhaby < KaminehySal Then SalEntekhaby = KaminehySal
            If RoozEntekhaby > TarikhShamsi.GetDaysInMonth(SalEntekhaby, MahEntekhaby) Then
                RoozEntekhaby = TarikhShamsi.GetDaysInMonth(SalEntekhaby, MahEntekhaby)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the given day. If the next month is shorter, BarresyTarikhEntekhaby lowers it: day 31
    ''' of month 6 becomes day 30 of month 7. Stops at month 12 of the top year.
    ''' </summary>
    Private Sub BoroBeMahBaddy(ByVal RoozEntekhabShavandeh As Integer)
        If SalEntekhaby = BishinehySal And MahEntekhaby = 12 Then Exit Sub
        If SalEntekhaby > BishinehySal Then Exit Sub
        ' Month 12 wraps to month 1 of the following year.
        If MahEntekhaby = 12 Then
            MahEntekhaby = 1
            SalEntekhaby = SalEntekhaby + 1
        Else
            MahEntekhaby = MahEntekhaby + 1
        End If
        BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhabShavandeh)
    End Sub
    ''' <summary>
    ''' Mirror of BoroBeMahBaddy. Month 1 wraps to month 12 of the previous year, and nothing
    ''' happens at month 1 of the bottom year.
    ''' </summary>
    Private Sub BoroBeMahGhably(ByVal RoozEntekhabShavandeh As Integer)
        If SalEntekhaby = KaminehySal And MahEntekhaby = 1 Then Exit Sub
        If SalEntekhaby < KaminehySal Then Exit Sub
        If MahEntekhaby = 1 Then
            MahEntekhaby = 12
            SalEntekhaby = SalEntekhaby - 1
        Else
            MahEntekhaby = MahEntekhaby - 1
        End If
        BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhabShavandeh)
    End Sub
    ''' <summary>
    ''' Same month and day one year on; a day that does not exist in the new year, such as the 30th
    ''' of month 12, is clamped by BarresyTarikhEntekhaby.
    ''' </summary>
    Private Sub BoroBeSalBaddy()
        If SalEntekhaby = BishinehySal Then Exit Sub
        If SalEntekhaby > BishinehySal Then Exit Sub
        BoroBeTarikh(SalEntekhaby + 1, MahEntekhaby, RoozEntekhaby)
    End Sub
    ''' <summary>
    ''' Same month and day one year back, refusing to go below the lower year limit.
    ''' </summary>
    Private Sub BoroBeSalGhably()
        If SalEntekhaby = KaminehySal Then Exit Sub
        If SalEntekhaby < KaminehySal Then Exit Sub
        BoroBeTarikh(SalEntekhaby - 1, MahEntekhaby, RoozEntekhaby)
    End Sub
    ''' <summary>
    ''' Sets centered layout and national digit shapes for drawing, then selects today.
    ''' </summary>
    Private Sub DatePicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Format.LineAlignment = StringAlignment.Center
        Format.Alignment = StringAlignment.Center
        Format.SetDigitSubstitution(1065, StringDigitSubstitute.National)
        BoroBeTarikh()
    End Sub
    ''' <summary>
    ''' Skips a cleared selection and runs only while the list's CausesValidation is True.
    ''' </summary>
    Private Sub lstRoozha_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If lstRoozha.SelectedIndex = -1 Then Exit Sub
        If lstRoozha.CausesValidation = False Then Exit Sub
        RoozEntekhaby = CInt(lstRoozha.SelectedItem)
        RaiseEvent TaghirTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
    End Sub
    ''' <summary>
    ''' Always draws the text of item 0 within e.Bounds, whatever index is passed, as long as the
    ''' index is within 0 to 41.
    ''' </summary>
    Private Sub lstRoozha_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstRoozha.DrawItem
        e.DrawBackground()
        Dim ItemHeight As Integer = 0
        If lstRoozha.Height > 255 Then ItemHeight = 255 Else ItemHeight = lstRoozha.Height
        If e.Index <= -1 Or e.Index > 41 Then
        Else
            Dim R As New Rectangle(e.Bounds.Left, e.Bounds.Top, lstRoozha.Width, ItemHeight)
            Dim B As New SolidBrush(e.ForeColor)
            e.Graphics.DrawString(lstRoozha.GetItemText(lstRoozha.Items(0)), e.Font, B, e.Bounds, Format)
            B.Dispose()
            e.DrawFocusRectangle()
        End If
    End Sub
    ''' <summary>
    ''' On resize, recomputes the item height and repaints item 0 right away with a temporary
    ''' Graphics that is then disposed.
    ''' </summary>
    Private Sub DatePicker_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Item As New DrawItemEventArgs(lstRoozha.CreateGraphics(), lstRoozha.Font, lstRoozha.GetItemRectangle(0), 0, DrawItemState.HotLight)
        If lstRoozha.Height > 255 Then lstRoozha.ItemHeight = 255 Else lstRoozha.ItemHeight = lstRoozha.Height
        lstRoozha_DrawItem(Me, Item)
        Item.Graphics.Dispose()
    End Sub
    Private Sub lstRoozha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstRoozha.KeyDown
        ' Built before the key is checked; the day and week steps below start from it.
        Dim T As New Date(SalEntekhaby, MahEntekhaby, RoozEntekhaby, New Globalization.PersianCalendar)
        Dim T1() As String
        ' With Shift: PageUp and PageDown change the year. Ctrl+Shift+Enter opens the day-offset
        ' panel, and Shift+Enter opens the date panel filled with the current selection.
        If e.Shift = True Then
            Select Case e.KeyCode
                Case Keys.PageUp
                    BoroBeSalBaddy()
                Case Keys.PageDown
                    BoroBeSalGhably()
                Case Keys.Enter
                    If e.Control = True Then
                        PanelRoozShomar.BringToFront()
                        PanelRoozShomar.Visible = True
                        NumericUpDownRoozShomar.Focus()
                        e.SuppressKeyPress = True
                    Else
                        PanelTarikh.BringToFront()
                        PanelTarikh.Visible = True
                        NumericUpDownMah.Value = MahEntekhaby
                        NumericUpDownRooz.Value = RoozEntekhaby
                        NumericUpDownSal.Value = SalEntekhaby
                        NumericUpDownRooz.Focus()
                        e.SuppressKeyPress = True
                    End If
            End Select
        Else
            Select Case e.KeyCode
                ' Space returns to the date captured in SalJary, MahJary and RoozJary.
                Case Keys.Space
                    BoroBeTarikh()
                    e.SuppressKeyPress = True
                Case Keys.PageUp
                    BoroBeMahBaddy(RoozEntekhaby)
                Case Keys.PageDown
                    BoroBeMahGhably(RoozEntekhaby)
                ' Right moves back a day and Left forward a day; Down moves back a week and Up
                ' forward a week. Each step works on the Gregorian date, and the converter's
                ' result is read with day at index 0 and year at index 2.
                Case Keys.Right
                    Dim T1Miladi As Date = T.AddDays(-1)
                    T1 = Split(DateConvertor.MiladiToShamsi(T1Miladi.Year, T1Miladi.Month, T1Miladi.Day), "/")
                    SalEntekhaby = CInt(T1(2))
                    MahEntekhaby = CInt(T1(1))
                    RoozEntekhaby = CInt(T1(0))
                    BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                Case Keys.Left
                    Dim T1Miladi As Date = T.AddDays(+1)
                    T1 = Split(DateConvertor.MiladiToShamsi(T1Miladi.Year, T1Miladi.Month, T1Miladi.Day), "/")
                    SalEntekhaby = CInt(T1(2))
                    MahEntekhaby = CInt(T1(1))
                    RoozEntekhaby = CInt(T1(0))
                    BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                Case Keys.Down
                    Dim T1Miladi As Date = T.AddDays(-7)
                    T1 = Split(DateConvertor.MiladiToShamsi(T1Miladi.Year, T1Miladi.Month, T1Miladi.Day), "/")
                    SalEntekhaby = CInt(T1(2))
                    MahEntekhaby = CInt(T1(1))
                    RoozEntekhaby = CInt(T1(0))
                    BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                Case Keys.Up
                    Dim T1Miladi As Date = T.AddDays(+7)
                    T1 = Split(DateConvertor.MiladiToShamsi(T1Miladi.Year, T1Miladi.Month, T1Miladi.Day), "/")
                    SalEntekhaby = CInt(T1(2))
                    MahEntekhaby = CInt(T1(1))
                    RoozEntekhaby = CInt(T1(0))
                    BoroBeTarikh(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                Case Keys.Home
                    BoroBeTarikh(SalEntekhaby, MahEntekhaby, 1)
                    e.SuppressKeyPress = True
                Case Keys.End
                    ' Asking for day 31 lands on the month's last day, because
                    ' BarresyTarikhEntekhaby clamps it. For example, month 8 ends on 30.
                    BoroBeTarikh(SalEntekhaby, MahEntekhaby, 31)
                    e.SuppressKeyPress = True
                Case Keys.F3
                    RaiseEvent DarkhastMoadel(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                    e.SuppressKeyPress = True
                Case Keys.F2
                    RaiseEvent NamyeshMonasebatHa(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                    e.SuppressKeyPress = True
                Case Keys.Enter
                    RaiseEvent BoroBePayamGozary(SalEntekhaby, MahEntekhaby, RoozEntekhaby)
                    e.SuppressKeyPress = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Selecting the first two characters lets typed digits replace the value; the year box selects
    ''' four.
    ''' </summary>
    Private Sub NumericUpDownRooz_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownRooz.GotFocus
        NumericUpDownRooz.Select(0, 2)
    End Sub
    ''' <summary>
    ''' In each of the three date boxes, Enter applies the panel's values and returns focus to the
    ''' list. Space refills the boxes with today's date, and Escape closes the panel without
    ''' changing the date.
    ''' </summary>
    Private Sub NumericUpDownRooz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownRooz.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                BoroBeTarikh(Convert.ToInt32(NumericUpDownSal.Value), Convert.ToInt32(NumericUpDownMah.Value), Convert.ToInt32(NumericUpDownRooz.Value))
                PanelTarikh.Visible = False
                lstRoozha.BringToFront()
                lstRoozha.Focus()
            Case Keys.Space
                NumericUpDownMah.Value = MahJary
                NumericUpDownRooz.Value = RoozJary
                NumericUpDownSal.Value = SalJary
            Case Keys.Escape
                lstRoozha.BringToFront()
                lstRoozha.Focus()
                PanelTarikh.Visible = False
        End Select
    End Sub
    Private Sub NumericUpDownMah_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMah.GotFocus
        NumericUpDownMah.Select(0, 2)
    End Sub
    Private Sub NumericUpDownMah_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownMah.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                BoroBeTarikh(Convert.ToInt32(NumericUpDownSal.Value), Convert.ToInt32(NumericUpDownMah.Value), Convert.ToInt32(NumericUpDownRooz.Value))
                PanelTarikh.Visible = False
                lstRoozha.BringToFront()
                lstRoozha.Focus()
            Case Keys.Space
                NumericUpDownMah.Value = MahJary
                NumericUpDownRooz.Value = RoozJary
                NumericUpDownSal.Value = SalJary
            Case Keys.Escape
                lstRoozha.BringToFront()
                lstRoozha.Focus()
                PanelTarikh.Visible = False
        End Select
    End Sub
    Private Sub NumericUpDownSal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownSal.GotFocus
        NumericUpDownSal.Select(0, 4)
    End Sub
    Private Sub NumericUpDownSal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDownSal.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                BoroBeTarikh(Convert.ToInt32(NumericUpDownSal.Value), Convert.ToInt32(NumericUpDownMah.Value), Convert.ToInt32(NumericUpDownRooz.Value))
                PanelTarikh.Visible = False
                lstRoozha.BringToFront()
                lstRoozha.Focus()
            Case Keys.Space
                NumericUpDownMah.Value = MahJary
                NumericUpDownRooz.Value = RoozJary
                NumericUpDownSal.Value = SalJary
            Case Keys.Escape
                lstRoozha.BringToFront()
                lstRoozha.Focus()
                PanelTarikh.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' Applies the panel's year, month and day; invalid combinations are clamped by BoroBeTarikh.
    ''' </summary>
    Private Sub btnGoTaikhEntekhaby_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoTaikhEntekhaby.Click
        BoroBeTarikh(Convert.ToInt32(NumericUpDownSal.Value), Convert.ToInt32(NumericUpDownMah.Value), Convert.ToInt32(NumericUpDownRooz.Value))
        lstRoozha.BringToFront()
        PanelTarikh.Visible = False
        lstRoozha.Focus()
    End Sub
    ''' <summary>
    ''' Adds the offset in NumericUpDownRoozShomar to the selected date as Gregorian days and
    ''' converts back. For example, day 1 of month 1 plus 10 gives day 11 of month 1.
    ''' </summary>
    Private Sub btnGoRoozhShomar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoRoozhShomar.Click
        Dim T As New Date(SalEntekhaby, MahEntekhaby, RoozEntekhaby, New Globalization.PersianCalendar)
        Dim RoozShamar As String = DateConvertor.MiladiToShamsi(T.AddDays(Convert.ToDouble(NumericUpDownRoozShomar.Value)).Year, T.AddDays(Convert.ToDouble(NumericUpDownRoozShomar.Value)).Month, T.AddDays(Convert.ToDouble(NumericUpDownRoozShomar.Value)).Day)
        Dim RoozShamar_() As String = Split(RoozShamar, "/")
        BoroBeTarikh(CInt(RoozShamar_(2)), CInt(RoozShamar_(1)), CInt(RoozShamar_(0)))
        lstRoozha.BringToFront()
        PanelRoozShomar.Visible = False
        lstRoozha.Focus()
    End Sub
    ''' <summary>
    ''' Enter applies the day offset in the same way as btnGoRoozhShomar, Space resets the offset to
    ''' 0, and Escape closes the panel with no change.
    ''' </summary>
    Private Sub NumericUpDownRoozShomar_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles NumericUpDownRoozShomar.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim T As New Date(SalEntekhaby, MahEntekhaby, RoozEntekhaby, New Globalization.PersianCalendar)
                Dim RoozShamar As String = DateConvertor.MiladiToShamsi(T.AddDays(Convert.ToDouble(NumericUpDownRoozShomar.Value)).Year, T.AddDays(Convert.ToDouble(NumericUpDownRoozShomar.Value)).Month, T.AddDays(Convert.ToDouble(NumericUpDownRoozShomar.Value)).Day)
                Dim RoozShamar_() As String = Split(RoozShamar, "/")
                BoroBeTarikh(CInt(RoozShamar_(2)), CInt(RoozShamar_(1)), CInt(RoozShamar_(0)))
                lstRoozha.BringToFront()
                PanelRoozShomar.Visible = False
                lstRoozha.Focus()
            Case Keys.Space
                NumericUpDownRoozShomar.Value = 0
            Case Keys.Escape
                lstRoozha.BringToFront()
                lstRoozha.Focus()
                PanelRoozShomar.Visible = False
        End Select
    End Sub
End Class
