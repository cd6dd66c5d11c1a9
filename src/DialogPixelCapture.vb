Imports System.Drawing.Imaging

''' <summary>
''' Dialog that tracks the pointer and, on OK, hands back the command text in strPixelCapture, which
''' stays Nothing if the dialog is cancelled.
''' </summary>
Public Class DialogPixelCapture

    ' Store the result of the dialog
    Public Property strPixelCapture As String
    Dim boolStopMouseRecord As Boolean
    Dim boolFlipFlop As Boolean
    Dim strVariable As String = "PIXEL"

    ''' <summary>
    ''' Seeded from the pointer at construction so the output line has coordinates before the first
    ''' tick; the Integer becomes a String by implicit conversion.
    ''' </summary>
    Dim strXOut As String = Cursor.Position.X
    Dim strYOut As String = Cursor.Position.Y

    ''' <summary>
    ''' Tracking runs from the moment the dialog opens, not only after the target picture is
    ''' clicked.
    ''' </summary>
    Private Sub DialogPixelCapture_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblPixelColor.Text = ""

        TimerMouse.Enabled = True
        TimerMouse.Start()

    End Sub

    ''' <summary>
    ''' Stopping here keeps ticks from touching controls while the form closes.
    ''' </summary>
    Private Sub DialogPixelCapture_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TimerMouse.Stop()
    End Sub

    ''' <summary>
    ''' Runs every 50 ms on the UI thread and copies just the 1x1 screen area under the pointer.
    ''' </summary>
    Private Sub TimerMouse_Tick(sender As Object, e As EventArgs) Handles TimerMouse.Tick

        If boolStopMouseRecord = False Then

            strXOut = Cursor.Position.X
            strYOut = Cursor.Position.Y

            'Declaration of GetPixelColor' parameters
            Dim pixelColor As Color
            Dim bm As New Bitmap(1, 1)

            'Use graphics class to find color at a particular pixel
            Using Screengrab As Graphics = Graphics.FromImage(CType(bm, Image))
                'Coordinates to find pixel
                Screengrab.CopyFromScreen(Cursor.Position, New Point(0, 0), New Size(1, 1))
            End Using
            ' The screen copy is opaque, so ToArgb has alpha FF and dropping two hex digits leaves
            ' RRGGBB, e.g. &HFF3366CC gives "3366CC".
            pixelColor = bm.GetPixel(0, 0)
            bm.Dispose()

            'Get HexColor
            Dim _hexColor As String = Hex(pixelColor.ToArgb).Remove(0, 2)
            'Display color of pixel at the coordinates in a picture box
            pbColor.BackColor = pixelColor
            'Alternatively, display the pixel's ARGB components
            lblPixelColor.Text = "Color [R=" & pixelColor.R & ", G=" & pixelColor.G & ", B=" & pixelColor.B & "]"

            ' Set the text
            SetText_txtX(strXOut)
            SetText_txtY(strYOut)

            'Call output and adjust the rtxtoutput
            doOutput()

        Else
            pbPixelLocation.Image = My.Resources.pixel_location_start
        End If

    End Sub

    ''' <summary>
    ''' Swaps the two images every 500 ms so the target icon blinks while capture is active.
    ''' </summary>
    Private Sub TimerImage_Tick(sender As Object, e As EventArgs) Handles TimerImage.Tick

        If (boolFlipFlop = True) Then
            pbPixelLocation.Image = My.Resources.pixel_location_start
            boolFlipFlop = False
        Else
            pbPixelLocation.Image = My.Resources.pixel_location
            boolFlipFlop = True
        End If

    End Sub

    'Delegate and sub for multithreaded access to controls
    Delegate Sub settextcallback(ByVal [text] As String)

    ''' <summary>
    ''' Description: Update the rtxtOutput control
    ''' </summary>
    Public Sub SetText_rtxtOutput(ByVal [text] As String)

        ' Any failure is swallowed and leaves the box unchanged.
        Try

            ' InvokeRequired required compares the thread ID of the
            ' calling thread to the thread ID of the creating thread.
            ' If these threads are different, it returns true.
            If Me.rtxtOutput.InvokeRequired Then
                ' Re-enters this method on the UI thread; the timer and event callers here are
                ' already on it, so the Else branch runs.
                Dim d As New settextcallback(AddressOf SetText_rtxtOutput)
                Me.Invoke(d, New Object() { [text] })
            Else
                Me.rtxtOutput.Text = [text]
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub SetText_txtX(ByVal [text] As String)
        Try
            ' InvokeRequired required compares the thread ID of the
            ' calling thread to the thread ID of the creating thread.
            ' If these threads are different, it returns true.
            If Me.txtX.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_txtX)
                Me.Invoke(d, New Object() { [text] })
            Else
                Me.txtX.Text = [text]
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetText_txtY(ByVal [text] As String)
        Try
            ' InvokeRequired required compares the thread ID of the
            ' calling thread to the thread ID of the creating thread.
            ' If these threads are different, it returns true.
            If Me.txtY.InvokeRequired Then
                Dim d As New settextcallback(AddressOf SetText_txtY)
                Me.Invoke(d, New Object() { [text] })
            Else
                Me.txtY.Text = [text]
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Save the values in the strPixelCapture property.
        Me.strPixelCapture = rtxtOutput.Text

        ' DialogResult must be set before Close so ShowDialog returns OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub pbInfo_Click(sender As Object, e As EventArgs) Handles pbInfo.Click
        System.Diagnostics.Process.Start("https://www.pixelhelp.example/conditions.html#pixelcapture")
    End Sub

    ''' <summary>
    ''' The message box pumps messages, so both timers keep ticking while it is open; pressing ENTER
    ''' returns here and stopping the timer freezes the last location.
    ''' </summary>
    Private Sub pbPixelLocation_Click(sender As Object, e As EventArgs) Handles pbPixelLocation.Click
        TimerMouse.Start()
        TimerImage.Start()

        'Info Message
        MsgBox("Move the mouse to the desired pixel location then press ENTER to save.", MsgBoxStyle.Information + vbOKOnly, Title:="Mouse Pixel Location")

        TimerMouse.Stop()
        ' Restores the idle image, since the blink may have stopped on the other frame.
        pbPixelLocation.Image = My.Resources.pixel_location_start
        TimerImage.Stop()
    End Sub

    Private Sub pbPixelLocation_MouseEnter(sender As Object, e As EventArgs) Handles pbPixelLocation.MouseEnter
        pbPixelLocation.Image = My.Resources.pixel_location
    End Sub

    Private Sub pbPixelLocation_MouseLeave(sender As Object, e As EventArgs) Handles pbPixelLocation.MouseLeave
        pbPixelLocation.Image = My.Resources.pixel_location_start
    End Sub

    Private Sub pbColor_Click(sender As Object, e As EventArgs) Handles pbColor.Click
        TimerMouse.Start()
        TimerImage.Start()

        'Info Message
        MsgBox("Move the mouse to the desired pixel location then press ENTER to save.", MsgBoxStyle.Information + vbOKOnly, Title:="Mouse Pixel Location")

        TimerMouse.Stop()
        pbPixelLocation.Image = My.Resources.pixel_location_start
        TimerImage.Stop()
    End Sub

    Private Sub txtVariable_TextChanged(sender As Object, e As EventArgs) Handles txtVariable.TextChanged
        strVariable = txtVariable.Text

        'Call output and adjust the rtxtoutput
        doOutput()
    End Sub


    Private Sub doOutput()

        ' An empty variable name still produces the line, ending in "To variable ".
        SetText_rtxtOutput("At Location [X:" & strXOut & " Y:" & strYOut & "]::To variable " & strVariable.Trim)

    End Sub

    Private Sub picHowTo_Click(sender As Object, e As EventArgs) Handles picHowTo.Click
        MsgBox("Pixel Capture:" & vbCrLf &
               "Capture the RGB color of a pixel at a set mouse postion to a variable for later use." & vbCrLf &
               vbCrLf &
               "Step 1: Click on the picture of the target start the capture" & vbCrLf &
               "Step 2: Press the ENTER key to accept the target location" & vbCrLf &
               "Step 3: Define the name for the variable to save the value into" & vbCrLf &
               "Step 4: Click OK to save the result", MsgBoxStyle.Information, Title:="Pixel Capture - Usage")
    End Sub
End Class
