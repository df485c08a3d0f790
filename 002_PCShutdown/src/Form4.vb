''' <summary>
''' Shows a compact clock panel with the time, weekday, date, a notes counter and an optional
''' picture, laid out and styled from stored settings and global display flags. Form4_Load restores
''' the saved position, seeds the random generator and calls IniOptions, IniOpacity and IniPicture.
''' After that, Timer1 refreshes the time and the notes text on each tick, and DisplayTimeNow
''' decides when a random picture is swapped through IniPicture. The form, its panel and each clock
''' button and picture control pass mouse down, move and up to DownWin and MoveWin. These share the
''' grab point and IsBeingDragged to drag the form with edge snapping, and a right click opens the
''' main form. FormIsLoading stays True until Timer2 first ticks, which blocks dragging and position
''' saving, and FormIsClosing stops saving while the form is torn down.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' True from creation until Timer2 first ticks. While it is set, DownWin and MoveWin ignore the
    ''' mouse and Form4_Move does not save the position, so the placement done in Form4_Load is not
    ''' written back as a user move.
    ''' </summary>
    Dim FormIsLoading As Boolean = True
    ''' <summary>
    ''' Set at the start of FormClosing so Move events raised while the form is torn down are not
    ''' saved as positions.
    ''' </summary>
    Dim FormIsClosing As Boolean = False

    ''' <summary>
    ''' Xs and Ys hold the mouse position at mouse down, in the coordinates of the control that
    ''' received it. MoveWin subtracts them from later positions to get each drag step.
    ''' </summary>
    Dim Xs As Integer
    Dim Ys As Integer
    ''' <summary>
    ''' Set by DownWin and cleared by every MouseUp handler. The MouseMove handlers call MoveWin
    ''' only while it is True and the left button is held.
    ''' </summary>
    Dim IsBeingDragged As Boolean

    ''' <summary>
    ''' Guards the per-minute, hourly and daily picture changes in DisplayTimeNow. The timer can
    ''' tick more than once while the seconds read "00", and this flag lets only the first of those
    ''' ticks change the picture. DisplayTimeNow clears it once the seconds move past "00".
    ''' </summary>
    Dim RandomPictureChanged As Boolean = False
    ''' <summary>
    ''' The last randomly drawn picture number, kept so the next random draw in IniPicture can
    ''' differ from it. It is 0 until the first draw.
    ''' </summary>
    Dim OldPicMemory As Integer = 0
    ''' <summary>
    ''' A Bitmap copy of the custom picture file, owned by this form. IniPicture disposes it before
    ''' loading another picture.
    ''' </summary>
    Dim CustomPic As Image = Nothing
    ''' <summary>
    ''' Shows picture number SelectedPic, or a random one when it is 0. Number 1 is the custom file
    ''' and 2 the logo; 3 to 14 map to ImageCollection2 index 0 to 11, and 15 up to MaxPicsAmount
    ''' map to ImageCollection3 from index 0. When DisplayExtClockPicBorder is True the image goes
    ''' to SimpleButton7, otherwise to PictureEdit2. When DisplayExtClockPicture is False nothing
    ''' new is shown, but the previous picture is still cleared.
    ''' </summary>
    Public Sub IniPicture(ByVal SelectedPic As Integer)

        ' ranges and rangee are the low and high ends of the random draw.
        Dim ranges As Integer = 1 : Dim rangee As Integer = MaxPicsAmount : Dim pic As Integer = 0

        If SelectedPic = 0 Then
TryAgain:
            ' Rnd is always below 1, so this yields 1 to MaxPicsAmount. Both MaxPicsAmount and
            ' 1 (the custom picture) can be drawn.
            pic = Int(((rangee) - ranges + 1) * Rnd() + ranges)
            SelectedPic = pic
            ' Repeats until the pick differs from the previous random one. This needs at least two
            ' candidates, so MaxPicsAmount must be 2 or more, or the loop cannot end once
            ' OldPicMemory is 1.
            If SelectedPic = OldPicMemory Then GoTo TryAgain
            ' Only random picks are remembered here. An explicit picture number never updates it.
            OldPicMemory = SelectedPic

            ' Reseeds from the clock scaled by the drawn number, so the next draw depends on both.
            ' Format gives eight digits, for example "03154207", which VB converts to 3154207.
            ' With pick 5 the seed is 3154207 * 5 / 100 = 157710.35.
            Dim sd As Double = Format(Now, "hhmmssff") * SelectedPic / 100
            Randomize(sd)

        End If

        ' Both displays are emptied before CustomPic is disposed, so neither control is left
        ' holding a disposed image. Errors here are ignored so the new picture can still be
        ' loaded.
        Try
            PictureEdit2.Image = Nothing
            SimpleButton7.Image = Nothing
            If CustomPic IsNot Nothing Then CustomPic.Dispose() : CustomPic = Nothing
        Catch ex As Exception
        End Try

        If DisplayExtClockPicture = True Then
            Select Case SelectedPic
                Case 0 'random
                Case 1 'custom pic (displayed from settings.ini file)
                    Try
                        ' Image.FromFile keeps the file open until the image is disposed, so the
                        ' pixels are copied into a new Bitmap and the loaded image is released at
                        ' the end of the Using block. Any failure to read the path from the
                        ' setting lands in the Catch below.
                        Using img As Image = Image.FromFile(GetSetting("Shutdown_Manager", "Options", "DisplayExtClockCustomPic", ""))
                            CustomPic = New Bitmap(img)
                        End Using
                        If DisplayExtClockPicBorder = False Then PictureEdit2.Image = CustomPic
                        If DisplayExtClockPicBorder = True Then SimpleButton7.Image = CustomPic
                    Catch ex As Exception
                        ' Falls back to the logo images used by case 2. Exit Sub then skips the
                        ' width reset at the end of the method.
                        If DisplayExtClockPicBorder = False Then PictureEdit2.Image = ImageCollection1.Images(0)
                        If DisplayExtClockPicBorder = True Then SimpleButton7.Image = ImageCollection4.Images(0)
                        Exit Sub
                    End Try
                Case 2 'logo
                    ' The logo is index 0 of ImageCollection1 for the plain picture and index 0 of
                    ' ImageCollection4 for the bordered button.
                    If DisplayExtClockPicBorder = False Then PictureEdit2.Image = ImageCollection1.Images(0)
                    If DisplayExtClockPicBorder = True Then SimpleButton7.Image = ImageCollection4.Images(0)
                ' Offset by 3 so picture 3 is index 0; for example, picture 7 shows
                ' ImageCollection2 index 4. Both displays take their image from the same
                ' collection here.
                Case 3 To 14
                    If DisplayExtClockPicBorder = False Then PictureEdit2.Image = ImageCollection2.Images(SelectedPic - 3)
                    If DisplayExtClockPicBorder = True Then SimpleButton7.Image = ImageCollection2.Images(SelectedPic - 3)
                ' Offset by 15; for example, picture 16 shows ImageCollection3 index 1. For every
                ' number up to MaxPicsAmount to find an image, ImageCollection3 needs
                ' MaxPicsAmount - 14 entries.
                Case 15 To MaxPicsAmount
                    If DisplayExtClockPicBorder = False Then PictureEdit2.Image = ImageCollection3.Images(SelectedPic - 15)
                    If DisplayExtClockPicBorder = True Then SimpleButton7.Image = ImageCollection3.Images(SelectedPic - 15)
            End Select
        End If

        ' The width is set back to 124 after every layout or image change in this form.
        Me.Width = 124

    End Sub

    ''' <summary>
    ''' Sets the form opacity from a percentage. "/" is floating division in VB, so 85 gives 0.85
    ''' rather than 0. If the assignment throws, the method returns before the width reset.
    ''' </summary>
    Public Sub IniOpacity(ByVal Opac As Integer)
        Try
            Opacity = Opac / 100
        Catch ex As Exception
            Exit Sub
        End Try
        Me.Width = 124
    End Sub

    ''' <summary>
    ''' Rebuilds the notes label text and colour from the global counts and flags. Timer1 calls it
    ''' on each tick, so the text can rotate through the total, modified and new counts according to
    ''' the current second.
    ''' </summary>
    Public Sub IniNotesOptions()
        ' s describes the total count, sUnread the modified count and sUnreadNew the new count.
        Dim s As String = "" : Dim sUnread As String = "" : Dim sUnreadNew As String = ""

        If DisplayExtClockNotesTotal = 0 Then s = "No notes"
        If DisplayExtClockNotesTotal = 1 Then s = "1 note available"
        If DisplayExtClockNotesTotal > 1 And DisplayExtClockNotesTotal < 10 Then s = DisplayExtClockNotesTotal & " notes available"
        ' Bold5 is the notes label's bold setting, applied in IniOptions. With it on, counts above
        ' 99 get the shortened suffix, while the regular font allows the full wording up to 9999.
        ' For 150 notes, bold gives "150 notes avail..." and regular gives "150 notes available".
        If GetSetting("Shutdown_Manager", "Options", "Bold5", True) = True Then
            If DisplayExtClockNotesTotal >= 10 And DisplayExtClockNotesTotal <= 99 Then s = DisplayExtClockNotesTotal & " notes available"
            If DisplayExtClockNotesTotal > 99 Then s = DisplayExtClockNotesTotal & " notes avail..."
        ElseIf GetSetting("Shutdown_Manager", "Options", "Bold5", True) = False Then
            If DisplayExtClockNotesTotal >= 10 And DisplayExtClockNotesTotal <= 9999 Then s = DisplayExtClockNotesTotal & " notes available"
            If DisplayExtClockNotesTotal > 9999 Then s = DisplayExtClockNotesTotal & " notes avail..."
        End If

        ' Only counts of 1 or more produce text, and counts above 99 use the shorter "modif."
        ' wording.
        If UnreadNotesTotal = 1 Then sUnread = "1 modified note"
        If UnreadNotesTotal > 1 And UnreadNotesTotal <= 99 Then sUnread = UnreadNotesTotal & " modified notes"
        If UnreadNotesTotal > 99 Then sUnread = UnreadNotesTotal & " modif. notes"

        ' No upper limit shortens the new-note wording.
        If UnreadNewNotesTotal = 1 Then sUnreadNew = "1 new note"
        If UnreadNewNotesTotal > 1 Then sUnreadNew = UnreadNewNotesTotal & " new notes"

        ' The label can alternate only when some notes are modified or new. Otherwise the branch
        ' further down shows the total in black, or in dim grey without the network.
        If UnreadNotes = True Or UnreadNewNotes = True Then
            If DisplayExtClockUnreadNotes = True Then
                If UnreadNotes = True And UnreadNewNotes = False Then
                    ' Mid(..., 2, 1) is the last digit of the seconds, so the text cycles every
                    ' ten seconds. Digits 0-2 and 5-7 show the total, and 3-4 and 8-9 show the
                    ' modified count. At 12:00:43 the digit is "3", so the modified count is
                    ' shown.
                    Select Case Mid(Format(Now, "ss"), 2, 1)
                        Case "0", "1", "2", "5", "6", "7" : SimpleButton12.Text = s
                        Case Else : SimpleButton12.Text = sUnread
                    End Select
                ElseIf UnreadNotes = False And UnreadNewNotes = True Then
                    ' Uses the same six-and-four split as above, with the new-note text in place
                    ' of the modified one.
                    Select Case Mid(Format(Now, "ss"), 2, 1)
                        Case "0", "1", "2", "5", "6", "7" : SimpleButton12.Text = s
                        Case Else : SimpleButton12.Text = sUnreadNew
                    End Select
                ElseIf UnreadNotes = True And UnreadNewNotes = True Then
                    ' With both kinds present the ten seconds split three ways: digits 0-3 show
                    ' the total, 4-6 the new count and 7-9 the modified count. For example, second
                    ' 25 shows the new count.
                    Select Case Mid(Format(Now, "ss"), 2, 1)
                        Case "0", "1", "2" : SimpleButton12.Text = s
                        Case "3" : SimpleButton12.Text = s
                        Case "4", "5" : SimpleButton12.Text = sUnreadNew
                        Case "6" : SimpleButton12.Text = sUnreadNew
                        Case "7", "8" : SimpleButton12.Text = sUnread
                        Case "9" : SimpleButton12.Text = sUnread
                    End Select
                End If
            Else
                ' With rotation turned off only the total is shown, but the colour rules below
                ' still apply.
                SimpleButton12.Text = s
            End If
            ' Crimson appears only when modified or new notes exist, the network is available and
            ' DisplayExtClockNotesInRed is set. Without the network the text is dim grey either
            ' way.
            If NetworkAvailable = True Then
                If DisplayExtClockNotesInRed = True Then SimpleButton12.ForeColor = Color.Crimson
                If DisplayExtClockNotesInRed = False Then SimpleButton12.ForeColor = Color.Black
            ElseIf NetworkAvailable = False Then
                SimpleButton12.ForeColor = Color.DimGray
            End If
        ElseIf UnreadNotes = False And UnreadNewNotes = False Then
            SimpleButton12.Text = s
            If NetworkAvailable = True Then
                SimpleButton12.ForeColor = Color.Black
            ElseIf NetworkAvailable = False Then
                SimpleButton12.ForeColor = Color.DimGray
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the display settings: which time controls show, their fonts, the visibility of day,
    ''' date, notes and picture, then the row positions and the form height. The row tops must be
    ''' set before the height, because the height is computed from them.
    ''' </summary>
    Public Sub IniOptions()
        IniNotesOptions()
        ' Long mode hides every segmented time button and shows only SimpleButton8 with the full
        ' time string. Otherwise DisplayExtClock12 chooses between buttons 1 to 4 (12-hour hours,
        ' minutes, seconds and AM/PM) and buttons 9 to 11 (24-hour).
        If DisplayExtClockLong = True Then
            SimpleButton1.Visible = Not DisplayExtClockLong
            SimpleButton2.Visible = Not DisplayExtClockLong
            SimpleButton3.Visible = Not DisplayExtClockLong
            SimpleButton4.Visible = Not DisplayExtClockLong
            SimpleButton9.Visible = Not DisplayExtClockLong
            SimpleButton10.Visible = Not DisplayExtClockLong
            SimpleButton11.Visible = Not DisplayExtClockLong
        ElseIf DisplayExtClockLong = False Then
            SimpleButton1.Visible = DisplayExtClock12
            SimpleButton2.Visible = DisplayExtClock12
            SimpleButton3.Visible = DisplayExtClock12
            SimpleButton4.Visible = DisplayExtClock12
            SimpleButton9.Visible = Not DisplayExtClock12
            SimpleButton10.Visible = Not DisplayExtClock12
            SimpleButton11.Visible = Not DisplayExtClock12
        End If
        ' SimpleButton8 depends only on long mode. Its text still follows DisplayExtClock12 in
        ' DisplayTimeNow.
        SimpleButton8.Visible = DisplayExtClockLong
        ' Fills the newly shown controls at once instead of waiting for the next Timer1 tick.
        DisplayTimeNow()

        ' Bold1 styles all the time buttons, Bold2 the AM/PM button, Bold3 the weekday, Bold4 the
        ' date and Bold5 the notes label. Each call creates a new Font.
        If GetSetting("Shutdown_Manager", "Options", "Bold1", True) = True Then
            SimpleButton1.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
            SimpleButton2.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
            SimpleButton3.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
            SimpleButton8.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
            SimpleButton9.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
            SimpleButton10.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
            SimpleButton11.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        End If
        If GetSetting("Shutdown_Manager", "Options", "Bold1", True) = False Then
            SimpleButton1.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            SimpleButton2.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            SimpleButton3.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            SimpleButton8.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            SimpleButton9.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            SimpleButton10.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            SimpleButton11.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        End If

        If GetSetting("Shutdown_Manager", "Options", "Bold2", True) = True Then SimpleButton4.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        If GetSetting("Shutdown_Manager", "Options", "Bold2", True) = False Then SimpleButton4.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        If GetSetting("Shutdown_Manager", "Options", "Bold3", True) = True Then SimpleButton5.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        If GetSetting("Shutdown_Manager", "Options", "Bold3", True) = False Then SimpleButton5.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        If GetSetting("Shutdown_Manager", "Options", "Bold4", True) = True Then SimpleButton6.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        If GetSetting("Shutdown_Manager", "Options", "Bold4", True) = False Then SimpleButton6.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        ' Bold5 also sets the truncation limits used by IniNotesOptions.
        If GetSetting("Shutdown_Manager", "Options", "Bold5", True) = True Then SimpleButton12.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Bold)
        If GetSetting("Shutdown_Manager", "Options", "Bold5", True) = False Then SimpleButton12.Appearance.Font = New Font("Tahoma", 8.25, FontStyle.Regular)

        SimpleButton5.Visible = DisplayExtClockDay
        SimpleButton6.Visible = DisplayExtClockDate
        SimpleButton12.Visible = DisplayExtClockNotes

        ' The bordered variant shows SimpleButton7 and hides PictureEdit2; without the border it
        ' is the reverse.
        If DisplayExtClockPicture = True Then
            SimpleButton7.Visible = DisplayExtClockPicBorder
            PictureEdit2.Visible = Not DisplayExtClockPicBorder
        Else
            PictureEdit2.Hide()
            SimpleButton7.Hide()
        End If

        ' Rows are 24 pixels apart and start at 30, and each hidden row above a control moves it
        ' up one step.
        If DisplayExtClockDay = True Then SimpleButton6.Top = 54 Else SimpleButton6.Top = 30 'Top = 54 With Day Visible, Top = 30 Without

        If DisplayExtClockDay = True And DisplayExtClockDate = True Then SimpleButton12.Top = 78 _
        Else If (DisplayExtClockDay = False And DisplayExtClockDate = True) Or (DisplayExtClockDay = True And DisplayExtClockDate = False) Then SimpleButton12.Top = 54 _
        Else If DisplayExtClockDay = False And DisplayExtClockDate = False Then SimpleButton12.Top = 30
        'Top = 78 With Day and Date Visible, Top = 54 Without one of the two, Top = 30 Without both of the two

        If (DisplayExtClockDay = True And DisplayExtClockDate = True And DisplayExtClockNotes = True) Then PictureEdit2.Top = 107
        ' For example, with the day hidden and the date and notes shown, two rows are visible, so
        ' PictureEdit2 sits at 35 + 2 * 24 = 83.
        If (DisplayExtClockDay = False And DisplayExtClockDate = True And DisplayExtClockNotes = True) Or (DisplayExtClockDay = True And DisplayExtClockDate = False And DisplayExtClockNotes = True) Or _
        (DisplayExtClockDay = True And DisplayExtClockDate = True And DisplayExtClockNotes = False) Then PictureEdit2.Top = 83
        If (DisplayExtClockDay = False And DisplayExtClockDate = False And DisplayExtClockNotes = True) Or (DisplayExtClockDay = True And DisplayExtClockDate = False And DisplayExtClockNotes = False) Or _
        (DisplayExtClockDay = False And DisplayExtClockDate = True And DisplayExtClockNotes = False) Then PictureEdit2.Top = 59
        If DisplayExtClockDay = False And DisplayExtClockDate = False And DisplayExtClockNotes = False Then PictureEdit2.Top = 35
        'Top = 107 With Day and Date and Notes Visible, Top = 83 Without one of the three Visible, Top = 59 Without two of the three Visible, Top = 35 Without three of the three Visible
        SimpleButton7.Top = PictureEdit2.Top - 5

        ' With the picture shown and all rows visible, the height is a fixed 208. The Else If
        ' covers the other seven day, date and notes combinations and ends the form 7 pixels below
        ' PictureEdit2.
        If (DisplayExtClockDay = True And DisplayExtClockDate = True And DisplayExtClockPicture = True And DisplayExtClockNotes = True) Then Me.Height = 208 _
        Else If (DisplayExtClockDay = False And DisplayExtClockDate = False And DisplayExtClockNotes = False And DisplayExtClockPicture = True) Or (DisplayExtClockDay = False And DisplayExtClockDate = True And DisplayExtClockNotes = False And DisplayExtClockPicture = True) Or (DisplayExtClockDay = False And DisplayExtClockDate = False And DisplayExtClockNotes = True And DisplayExtClockPicture = True) Or (DisplayExtClockDay = True And DisplayExtClockDate = True And DisplayExtClockNotes = False And DisplayExtClockPicture = True) Or (DisplayExtClockDay = True And DisplayExtClockDate = False And DisplayExtClockNotes = True And DisplayExtClockPicture = True) Or (DisplayExtClockDay = False And DisplayExtClockDate = True And DisplayExtClockNotes = True And DisplayExtClockPicture = True) Or (DisplayExtClockDay = True And DisplayExtClockDate = False And DisplayExtClockNotes = False And DisplayExtClockPicture = True) Then Me.Height = PictureEdit2.Top + PictureEdit2.Height + 7
        ' Without the picture, each of the eight day, date and notes combinations has its own line
        ' here and below. Each line ends the form 6 pixels under the control it measures.
        If DisplayExtClockDay = False And DisplayExtClockDate = False And DisplayExtClockPicture = False And DisplayExtClockNotes = False Then Me.Height = 35 'Height = 35 With no other than time
        If DisplayExtClockDay = True And DisplayExtClockDate = True And DisplayExtClockNotes = True And DisplayExtClockPicture = False Then Me.Height = SimpleButton12.Top + SimpleButton12.Height + 6
        If DisplayExtClockDay = False And DisplayExtClockDate = True And DisplayExtClockNotes = True And DisplayExtClockPicture = False Then Me.Height = SimpleButton12.Top + SimpleButton12.Height + 6
        If DisplayExtClockDay = True And DisplayExtClockDate = False And DisplayExtClockNotes = True And DisplayExtClockPicture = False Then Me.Height = SimpleButton12.Top + SimpleButton12.Height + 6
        If DisplayExtClockDay = True And DisplayExtClockDate = True And DisplayExtClockNotes = False And DisplayExtClockPicture = False Then Me.Height = SimpleButton6.Top + SimpleButton6.Height + 6
        If DisplayExtClockDay = False And DisplayExtClockDate = False And DisplayExtClockNotes = True And DisplayExtClockPicture = False Then Me.Height = SimpleButton12.Top + SimpleButton12.Height + 6
        If DisplayExtClockDay = False And DisplayExtClockDate = True And DisplayExtClockNotes = False And DisplayExtClockPicture = False Then Me.Height = SimpleButton5.Top + SimpleButton5.Height + 6
        If DisplayExtClockDay = True And DisplayExtClockDate = False And DisplayExtClockNotes = False And DisplayExtClockPicture = False Then Me.Height = SimpleButton5.Top + SimpleButton5.Height + 6

        Me.Width = 124 'Added Since 7.8.0

        ' The stored setting, default True, decides whether the clock stays above other windows.
        TopMost = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockOnTop", True)

    End Sub

    ''' <summary>
    ''' Writes the current time into every time control, 12-hour and 24-hour alike, whether visible
    ''' or not, so switching modes in IniOptions needs no extra refresh. It also drives the timed
    ''' random picture changes.
    ''' </summary>
    Public Sub DisplayTimeNow()
        ' Now is read once so every field shows the same instant. Separate reads could straddle a
        ' second and pair, say, 59 seconds with the next minute.
        Dim TimeNow As Date = Now

        SimpleButton1.Text = Format(TimeNow, "hh")
        SimpleButton2.Text = Format(TimeNow, "mm")
        SimpleButton3.Text = Format(TimeNow, "ss")
        SimpleButton4.Text = Format(TimeNow, "tt")

        SimpleButton9.Text = Format(TimeNow, "HH")
        SimpleButton10.Text = Format(TimeNow, "mm")
        SimpleButton11.Text = Format(TimeNow, "ss")

        If DisplayExtClock12 = True Then SimpleButton8.Text = Format(TimeNow, "hh:mm:ss tt")
        If DisplayExtClock12 = False Then SimpleButton8.Text = Format(TimeNow, "HH:mm:ss")
        SimpleButton5.Text = Format(TimeNow, "dddd")
        Try
            ' The date pattern comes from settings. If formatting with it throws, the default
            ' pattern is used instead.
            SimpleButton6.Text = Format(TimeNow, GetSetting("Shutdown_Manager", "Options", "DateFormat", "d MMM yyyy"))
        Catch ex As Exception
            SimpleButton6.Text = Format(TimeNow, "d MMM yyyy")
        End Try

        ' The checks below act only when the picture is on and random picture 0 is selected.
        ' Frequencies 4 to 8 are chances per call: a draw from 1 to N must hit exactly 10, giving
        ' 1 in 10, 100, 250, 500 or 1000.
        If DisplayExtClockPicture = True Then
            If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 4 Then
                Dim e1 As Integer = Int((10 * Rnd()) + 1)
                If e1 = 10 Then IniPicture(0)
            End If
            If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 5 Then
                Dim e2 As Integer = Int((100 * Rnd()) + 1)
                If e2 = 10 Then IniPicture(0)
            End If
            If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 6 Then
                Dim e3 As Integer = Int((250 * Rnd()) + 1)
                If e3 = 10 Then IniPicture(0)
            End If
            If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 7 Then
                Dim e4 As Integer = Int((500 * Rnd()) + 1)
                If e4 = 10 Then IniPicture(0)
            End If
            If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 8 Then
                Dim e5 As Integer = Int((1000 * Rnd()) + 1)
                If e5 = 10 Then IniPicture(0)
            End If
            If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And RandomPictureChanged = False Then
                ' And binds tighter than Or in VB, so each line pairs one frequency with its time
                ' test. Frequency 3 changes the picture when the seconds read 00, 2 when minutes
                ' and seconds read 0000, and 1 at 000000, which is midnight.
                If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 3 And Format(TimeNow, "ss") = "00" Or _
                GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 2 And Format(TimeNow, "mmss") = "0000" Or _
                GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 1 And Format(TimeNow, "HHmmss") = "000000" Then
                    RandomPictureChanged = True
                    IniPicture(0)
                End If
            End If
        End If
        ' Re-arms the change once the seconds leave 00. This sits outside the picture check, so it
        ' also runs when the picture is off.
        If Format(TimeNow, "ss") <> "00" Then RandomPictureChanged = False

    End Sub

    ''' <summary>
    ''' Each tick refreshes the time and re-evaluates the notes label, which produces the ten-second
    ''' text rotation.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        DisplayTimeNow()
        IniNotesOptions()
    End Sub

    ''' <summary>
    ''' Records where the drag began. While the form is loading it returns early, leaving
    ''' IsBeingDragged False so no drag starts.
    ''' </summary>
    Public Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub

        IsBeingDragged = True
        Xs = eX
        Ys = eY
    End Sub

    Public Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub

        ' eX - Xs is the mouse offset from the point grabbed on mouse down, measured on the same
        ' control, so adding it keeps that point under the cursor. Within ClockDockScale of an
        ' edge the form snaps flush to it. For example, with ClockDockScale 20 and Left 30, a step
        ' of -15 gives 15 < 20, so Left becomes 0. Each axis is checked on its own, so a form
        ' snapped to one edge still follows the mouse along it.
        If Me.Left + (eX - Xs) < ClockDockScale Then 'Left
            Me.Left = 0
        ElseIf Me.Left + (eX - Xs) + Me.Width > Screen.PrimaryScreen.WorkingArea.Width - ClockDockScale Then 'Right
            ' With a working width of 1920, Width 124 and ClockDockScale 20, any new Left above
            ' 1776 puts the right edge within 20 pixels, so Left becomes 1796, flush with the
            ' primary screen's working area.
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left = Me.Left + (eX - Xs)
        End If
        If Me.Top + (eY - Ys) < ClockDockScale Then 'Top
            Me.Top = 0
        ElseIf Me.Top + (eY - Ys) + Me.Height > Screen.PrimaryScreen.WorkingArea.Height - ClockDockScale Then 'Bottom
            ' The vertical snap uses the primary screen's working area height and the current
            ' Height, so a taller layout snaps sooner.
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top = Me.Top + (eY - Ys)
        End If

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets every step run even if one fails. FormIsClosing is set first so
    ''' Move events during teardown are not saved, and both timers stop so no tick reaches the form
    ''' afterwards.
    ''' </summary>
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        FormIsClosing = True

        Timer1.Enabled = False
        Timer2.Enabled = False
        Me.Dispose()

        FlushMemory()

    End Sub

    ''' <summary>
    ''' Any key press counts as activity by stamping AuToHideToTrayLastTime, which other forms
    ''' share. F1 calls Form1.RemoteHelp.
    ''' </summary>
    Private Sub Form4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        AuToHideToTrayLastTime = Now
        If e.KeyCode = Keys.F1 Then Form1.RemoteHelp()
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Restores the saved position, falling back to the centre of the primary working area.
        ' FormIsLoading is still True, so these moves are not saved again.
        Left = CInt(GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)) 'Центр
        Top = CInt(GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)) 'Центр

        ' Seeds Rnd from the time of day before IniPicture, so a random first picture differs
        ' between runs.
        Dim sd As Double = Format(Now, "hhmmssff") : Randomize(sd)

        ' IniOptions also calls IniNotesOptions itself, and the opacity and picture are applied
        ' after it. The picture number setting defaults to 2, the logo.
        IniNotesOptions()
        IniOptions()
        IniOpacity(CInt(GetSetting("Shutdown_Manager", "Options", "DisplayExtClockOpacity", 100)))
        IniPicture(CInt(GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2)))

        Me.Width = 124
    End Sub

    ''' <summary>
    ''' Acts once: it disables itself on the first tick and ends the loading phase, which enables
    ''' dragging and position saving.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        FormIsLoading = False
        Me.Width = 124
    End Sub

    ''' <summary>
    ''' A right click on most controls lands here. It stamps activity and then, unless a shutdown
    ''' has begun, shows the main form restored on XtraTabPage3 with list entry 10 selected.
    ''' </summary>
    Public Sub CallMainForm()
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        Form1.XtraTabControl1.SelectedTabPage = Form1.XtraTabPage3
        Form1.ListBoxControl1.SelectedIndex = 10
        Form1.Visible = True
        Form1.WindowState = FormWindowState.Normal
        Form1.AllowMovesSavings = True
    End Sub

    ''' <summary>
    ''' Each control below repeats this down, move and up trio against the same drag state. A right
    ''' click opens the main form and still records a drag start.
    ''' </summary>
    Private Sub PanelControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        ' The left-button check means movement without the button held never moves the form, even
        ' if a MouseUp was not received.
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub Form4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub Form4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub Form4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

    End Sub

    Private Sub SimpleButton1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton1.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton1.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

    End Sub

    Private Sub SimpleButton2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton2.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton2.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

    End Sub

    Private Sub SimpleButton3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click

    End Sub

    Private Sub SimpleButton4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Saves the position on every move after loading. MoveWin sets Left and Top separately, so one
    ''' drag step can save twice.
    ''' </summary>
    Private Sub Form4_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If FormIsLoading = False And FormIsClosing = False Then
            SaveFormPosition(Me.Name, Me.Left, Me.Top)
        End If
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click

    End Sub

    Private Sub SimpleButton5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click

    End Sub

    Private Sub SimpleButton6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton6.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton6_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton6.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton6_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton6.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub PictureEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureEdit2.EditValueChanged

    End Sub

    Private Sub PictureEdit2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureEdit2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PictureEdit2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureEdit2.MouseHover
        ' Frequency 9 draws a new random picture each time the pointer hovers over the plain
        ' picture. SimpleButton7 does the same for the bordered one.
        If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 9 Then IniPicture(0)
    End Sub

    Private Sub PictureEdit2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureEdit2.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub PictureEdit2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureEdit2.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton7.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton7_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton7.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton7_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton7.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton8.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton8_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton8.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton8_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton8.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton9_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton9.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton9_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton9.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton9_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton9.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton10.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton10_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton10.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton10_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton10.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton11_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton11.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then CallMainForm()
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton11.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton11_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton11.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Unlike the other controls, a right click here opens XtraTabPage7. During a shutdown the
    ''' method returns before DownWin, so the notes label cannot start a drag then.
    ''' </summary>
    Private Sub SimpleButton12_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton12.MouseDown
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Form1.XtraTabControl1.SelectedTabPage = Form1.XtraTabPage7
            Form1.ListBoxControl1.SelectedIndex = 10
            Form1.Visible = True
            Form1.WindowState = FormWindowState.Normal
            Form1.AllowMovesSavings = True
        End If
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton12_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton12.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton12_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton12.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click

    End Sub

    Private Sub SimpleButton7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton7.MouseHover
        If GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2) = 0 And GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0) = 9 Then IniPicture(0)
    End Sub

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click

    End Sub

    ''' <summary>
    ''' Minimising the clock calls FlushMemory.
    ''' </summary>
    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then FlushMemory()
    End Sub

End Class
