Imports System.Drawing.Printing
Imports System.IO


Public Class main


    Dim strDocument As String
    Dim P As Double ' Principal
    Dim I As Double '  Interest per year
    Dim L As Double ' Length of mortgage
    Dim J As Double ' Monthly Interest Rate
    Dim N As Double ' Number of payments ( months)
    Dim M As Double ' Monthly Payment
    Dim H As Double ' Interest Payment
    Dim C As Double ' Principal Repayment
    ''' <summary>
    ''' Q is a field, so its value carries over from one Submit click to the next.
    ''' </summary>
    Dim Q As Double ' New Prncipal

    Dim pd As PrintDocument                       'The pringin document
    Dim pf As Font                                  'The font that will be used to print just text
    Dim file As TextReader                        'The file that we will send to the printer

    Dim pages As Integer = 0                          'a counter for note pages



    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click


        If rbUS.Checked = True Then ' US Mortgage calculation
            Try
                ' Empty or non-numeric text makes CDbl throw, which the Catch turns into the
                ' message below. Parsing follows the current culture.
                P = CDbl(tbPrincipal.Text) ' Check we have been given numbers
                I = CDbl(tbInterest.Text)
                L = CDbl(tbLength.Text)
            Catch
                MsgBox("One or more of the variables are not valid", , )
                Exit Sub
            End Try

            ' Converts the yearly percentage to a monthly fraction, for example 6 becomes 0.005.
            J = I / 1200.0
            N = L * 12.0
            ' Standard level-payment formula. For P=100000, I=6, L=30: J=0.005, N=360, M is about
            ' 599.55. A zero rate has no interest, so M is the principal divided by the months.
            M = If(J = 0, P / N, P * J / (1.0 - (1.0 + J) ^ (-N)))
            Dim k As Integer
            rtb1.Clear()
            For k = 1 To L
                For k1 As Integer = 1 To 12
                    H = P * J
                    C = M - H
                    ' Q still holds last month's balance here because it is only reassigned on the
                    ' next line, so this test must stay above Q = P - C.
                    If M > Q + H And k = L And k1 = 12 Then M = Q + H
                    Q = P - C


                    rtb1.Text = rtb1.Text & "Year " & k & " Month " & k1 & Environment.NewLine
                    ' Rounds to cents for display only. The running values keep full precision.
                    rtb1.Text = rtb1.Text & "          Payment: " & Math.Round((M * 100)) / 100 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          Interest: " & Math.Round((H * 100)) / 100 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          Principal: " & Math.Round((C * 100)) / 100 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          New Balance: " & Math.Round((Q * 100)) / 100 & Environment.NewLine
                    ' Carries the balance forward, which overwrites the principal read from the
                    ' text box.
                    P = Q
                Next k1
            Next k

        Else
            Dim k As Integer
            Dim k1 As Integer
            Dim ii As Double                                      ' Monthly
            Try
                P = CDbl(tbPrincipal.Text) ' Check we have been given numbers
                I = CDbl(tbInterest.Text)
                L = CDbl(tbLength.Text)
                ii = 1200 * ((1 + I / 200.0) ^ (1 / 6.0) - 1)
                I = ii
            Catch
                MsgBox("One or more of the variables are not valid", , )
                Exit Sub
            End Try
            J = I / 1200.0
            N = L * 12.0
            M = If(J = 0, P / N, P * J / (1.0 - (1 + J) ^ (-N)))
            rtb1.Clear()
            For k = 1 To L
                For k1 = 1 To 12
                    H = P * J
                    C = M - H
                    ' Same ordering rule as the US branch: Q is the previous month's balance until
                    ' the next line runs.
                    If M > Q + H And k1 = 12 And k = L Then M = Q + H
                    Q = P - C


                    rtb1.Text = rtb1.Text & "Year " & k & " Month " & k1 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          Payment: " & Math.Round((M * 100)) / 100 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          Interest: " & Math.Round((H * 100)) / 100 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          Principal: " & Math.Round((C * 100)) / 100 & Environment.NewLine
                    rtb1.Text = rtb1.Text & "          New Balance: " & Math.Round((Q * 100)) / 100 & Environment.NewLine

                    P = Q
                Next k1
            Next k
        End If


    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click  'closes the app
        End
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click 'it prints

        strDocument = "Principal: " + tbPrincipal.Text + vbCrLf
        strDocument = strDocument + "Interest: " + tbInterest.Text + vbCrLf
        strDocument = strDocument + "Length in Years: " + tbLength.Text + vbCrLf + vbCrLf + vbCrLf
        strDocument = strDocument + rtb1.Text
        Try
            ' The file is created in the working directory and replaced on every print, then read
            ' back line by line while printing; a failure to write it is shown like any other.
            Dim fs As FileStream = New FileStream("Print.txt", FileMode.Create, FileAccess.Write)
            Dim sw As StreamWriter = New StreamWriter(fs)
            sw.Write(strDocument)
            sw.Close()

            ' pageprint reads from this shared reader, so it must be open before pd.Print runs.
            file = New StreamReader("Print.txt")            'create the stream that gets the text for printin
            Try
                pd = New PrintDocument()                    'Create the print document
                ' Only the millisecond part of the time is used, a value from 0 to 999.
                pd.DocumentName = DateTime.Now.Millisecond.ToString       'Name the print dcument
                AddHandler pd.BeginPrint, AddressOf beginprint      'Add the handlers
                AddHandler pd.PrintPage, AddressOf pageprint
                AddHandler pd.EndPrint, AddressOf endprint
                ' BeginPrint runs before the first PrintPage, so pf exists by the time pageprint
                ' uses it.
                pd.Print()                                  'Finally, prints the document

            Finally
                file.Close()                                'makes sure the file is closed when we are finished
                If Not pd Is Nothing Then
                    pd.Dispose()
                End If
                If Not pf Is Nothing Then
                    pf.Dispose()
                End If

            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.Focus()
    End Sub


    Private Sub pageprint(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        'Handles the printing of each page

        Dim printHeight As Single = 0.0F            'These variables will tell us what to print
        Dim leftMargin As Single
        Dim topMargin As Single
        Dim yPos As Single = 0.0F
        Dim count As Integer = 0

        leftMargin = e.MarginBounds.Left
        topMargin = e.MarginBounds.Top

        Dim line As String = String.Empty           'a string to read in the lines


        pages = pages + 1                           'add to the number of pages we have printed

        If pages = 2 Then
            Try
                e.PageSettings.Landscape = True
            Catch ex As Exception
                e.PageSettings.Landscape = False
            End Try
        Else
            e.PageSettings.Landscape = False
        End If

        printHeight = e.MarginBounds.Height / pf.GetHeight(e.Graphics)      'work out the number of lines that will fit on the page

        Do While count < printHeight                                        'while we havne't filled this page
            line = file.ReadLine()                                          'get the next line from the file
            If line Is Nothing Then                                         'if this line is blank
                Exit Do                                                     'we have finished
            End If

            yPos = topMargin + (count * pf.GetHeight(e.Graphics))           'calmulate the offset on the page for the line
            e.Graphics.DrawString(line, pf, Brushes.Black, leftMargin, yPos, New StringFormat()) 'Get the pring to draw the line
            count += 1                                                'Increment the count and continue
        Loop

        If Not line Is Nothing Then                                     'If there are stll lines to be drawn set more pages to be printed
            e.HasMorePages = True
        Else
            e.HasMorePages = False                                      'otherwise, there is nothing left to do
        End If

    End Sub


    Private Sub endprint(ByVal sender As Object, ByVal e As PrintEventArgs) 'cleans up after the printing is finished
        pf.Dispose()                                                'Get rid of font object

    End Sub


    Private Sub beginprint(ByVal sender As Object, ByVal e As PrintEventArgs)
        'This is executed before the print process starts.
        pages = 0
        pf = New Font("Times New Roman", 10)        'detemrine or create the font that will be used to print

    End Sub

End Class
