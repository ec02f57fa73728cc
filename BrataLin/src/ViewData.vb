' Shows one device's settings as tables in a DataGridView and prints them as four one-page print
' jobs. Each Populate method calls DatGet once per setting and turns each raw integer into display
' text. It stores that text in a class-level string array indexed (grid column, grid row), then
' copies the array into the grid one row at a time. Loadp1 to Loadp3 clear the grid, rebuild its
' columns and run one Populate method, and the menu handlers call them. Printing depends on this
' shared state: before each Print call the print handler sets Page and reloads the matching array,
' because pd_PrintPage draws from the arrays and ColumnHeader, not from the grid.
Imports System.Drawing                          'required for Font Creation
Imports System.Drawing.Printing                 'required for Printer Interaction
Imports System.Windows.Forms                    'required for MessageBox creation
Imports System.IO                               'required for StreamReader

Public Class ViewData

    Dim printButton As Button
    ''' <summary>
    ''' Created by the print menu handler before any Print call. pd_PrintPage uses its height as the
    ''' spacing for every text line and rule.
    ''' </summary>
    Dim printFont As Font                        'Declares the Font that will be used
    Dim streamToPrint As StreamReader
    ''' <summary>
    ''' Declared WithEvents so the CellFormatting handler below can use Handles. The instance is
    ''' created with the form and added to it in SetupDataGridView.
    ''' </summary>
    Private WithEvents vDataGridView As DataGridView = New DataGridView()
    'setup Strings for Col1,2,3 of the data Grid View
    Dim ColumnStrings1(17, 40) As String
    ''' <summary>
    ''' Each array is indexed (grid column, grid row). Column 0 holds the row labels, and channel
    ''' Ch's values go in column Ch + 1. The Populate methods transpose these arrays into grid rows.
    ''' </summary>
    Dim ColumnStrings2(17, 40) As String
    Dim ColumnStrings3(17, 40) As String
    ''' <summary>
    ''' Copy of the grid column names, taken at the end of SetupDataGridView. pd_PrintPage builds
    ''' its header lines from it.
    ''' </summary>
    Dim ColumnHeader(18) As String
    ''' <summary>
    ''' Chooses what pd_PrintPage draws: 0 is the input half of ColumnStrings1, 1 the output half, 2
    ''' is ColumnStrings2 and 3 is ColumnStrings3.
    ''' </summary>
    Dim Page As Integer

    ''' <summary>
    ''' The order matters here: the columns must exist before PopulateDataGridView1 adds rows, so
    ''' the form opens on the first table.
    ''' </summary>
    Private Sub VD_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Initialize.
        SetupLayout()

        ' Set up the DataGridView.
        SetupDataGridView()

        ' Populate the rows.
        PopulateDataGridView1()

    End Sub

    ''' <summary>
    ''' Acts only on cells in a column named "Release Date"; all other cells keep their default
    ''' formatting. A value that parses as a date is replaced by its long date text, and
    ''' FormattingApplied stops any further formatting. A value that fails to parse is written to
    ''' the console and shown unchanged.
    ''' </summary>
    Private Sub vDataGridView_CellFormatting(ByVal sender As Object, _
        ByVal e As DataGridViewCellFormattingEventArgs) _
        Handles vDataGridView.CellFormatting

        ' Set the Format type and Change Event handler for the CellFormatting Event.
        ' In this example, cells in the Release Date are formatted to a custom date format.

        If vDataGridView.Columns(e.ColumnIndex).Name = "Release Date" Then
            If e IsNot Nothing Then
                If e.Value IsNot Nothing Then

                    Try

                        e.Value = DateTime.Parse(e.Value.ToString()).ToLongDateString()
                        e.FormattingApplied = True

                    Catch pe As FormatException
                        Console.WriteLine("{0} is not a valid date.", e.Value.ToString())
                    End Try

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets only the form's starting size. The grid follows the form's size because
    ''' SetupDataGridView docks it with Fill.
    ''' </summary>
    Private Sub SetupLayout()

        Size = New Size(1000, 950)

    End Sub

    ''' <summary>
    ''' Runs once on load and again on every Loadp call. Each run assigns every column name again
    ''' and refreshes ColumnHeader.
    ''' </summary>
    Private Sub SetupDataGridView()

        Me.Controls.Add(vDataGridView)
        ' There is one column per input and output channel, plus the label column. For example, 4
        ' inputs and 8 outputs give 13 columns: 0 for labels, 1-4 for inputs and 5-12 for outputs.
        vDataGridView.ColumnCount = InChCount(m_nDev) + OutChCount(m_nDev) + 1
        Dim cellStyle As DataGridViewCellStyle = vDataGridView.ColumnHeadersDefaultCellStyle
        cellStyle.BackColor = Color.Navy
        cellStyle.ForeColor = Color.White
        ' Replaces the header font only when it is missing or not bold. Once it is bold, later
        ' setups leave it as it is.
        If cellStyle.Font Is Nothing OrElse Not cellStyle.Font.Bold Then cellStyle.Font = New Font(vDataGridView.Font, FontStyle.Bold)
        cellStyle = Nothing

        ' Set up the DataGridView
        With vDataGridView
            .Name = "vDataGridView"
            .Location = New Point(8, 8)
            .Size = New Size(500, 250)
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .GridColor = Color.Black
            .RowHeadersVisible = False

            ' Column 0 is the label column and gets an empty name. Inputs 1 and 2 are always
            ' named, 3 and 4 only when the input count exceeds 2 and 3, and 5-8 together when it
            ' exceeds 4. Columns 1 and 2 are indexed without any check, so the grid needs at least
            ' three columns.
            .Columns(0).Name = ""
            .Columns(1).Name = "In 1"
            .Columns(2).Name = "In 2"
            If (InChCount(m_nDev) > 0 + 2) Then .Columns(3).Name = "In 3"
            If (InChCount(m_nDev) > 0 + 3) Then .Columns(4).Name = "In 4"
            If (InChCount(m_nDev) > 0 + 4) Then
                .Columns(5).Name = "In 5"
                .Columns(6).Name = "In 6"
                .Columns(7).Name = "In 7"
                .Columns(8).Name = "In 8"
            End If

            ' Output names start right after the last input column; with 4 inputs, Out 1 goes in
            ' column 5. Out 1-4 are always assigned, so the grid needs at least InChCount + 5
            ' columns (four or more outputs), or the Columns indexer throws.
            .Columns(InChCount(m_nDev) + 1).Name = "Out 1"
            .Columns(InChCount(m_nDev) + 2).Name = "Out 2"
            .Columns(InChCount(m_nDev) + 3).Name = "Out 3"
            .Columns(InChCount(m_nDev) + 4).Name = "Out 4"
            If (OutChCount(m_nDev) > 0 + 4) Then .Columns(InChCount(m_nDev) + 5).Name = "Out 5"
            If (OutChCount(m_nDev) > 0 + 5) Then .Columns(InChCount(m_nDev) + 6).Name = "Out 6"
            If (OutChCount(m_nDev) > 0 + 6) Then .Columns(InChCount(m_nDev) + 7).Name = "Out 7"
            If (OutChCount(m_nDev) > 0 + 7) Then .Columns(InChCount(m_nDev) + 8).Name = "Out 8"

            ' Fill docking makes the grid cover the form's client area, so the Location and Size
            ' set above do not decide what is shown.
            .Dock = DockStyle.Fill
            ' Gives the label column the same navy and white colors as the header, so the labels
            ' read as row headings.
            .Columns(0).DefaultCellStyle.BackColor = Color.Navy
            .Columns(0).DefaultCellStyle.ForeColor = Color.White

            ' The loop's upper bound equals ColumnCount - 1, so every grid column name is saved,
            ' including the empty label column name at index 0.
            For i = 0 To InChCount(m_nDev) + OutChCount(m_nDev)
                ColumnHeader(i) = .Columns(i).Name     ' Save column header names 
            Next
        End With

    End Sub

    ''' <summary>
    ''' Builds the 39-row first table for every input and output channel: gain, polarity, delay,
    ''' threshold, attack, release, ratio, then eight EQ bands of four rows each. Rows are only
    ''' appended, so the grid must start empty, as it does on load or after Loadp1 clears it.
    ''' </summary>
    Private Sub PopulateDataGridView1()
        Dim time As Single
        Dim Ch As Integer
        Dim i As Integer
        Dim Params As ArrayList = New ArrayList

        ' This one array is reused for every grid row. Each pass rewrites only indices 0 to
        ' InChCount + OutChCount; the other elements stay Nothing.
        Dim row As String()
        ' Create    an Array with 41 String variables (41 elements: 0-40)
        ReDim row(40)
        ' These labels fill column 0, rows 0-38. Their order must match the row offsets used
        ' below: EQ band i takes rows 7 + 4i to 10 + 4i.
        ColumnStrings1(0, 0) = "Gain"
        ColumnStrings1(0, 1) = "Pol"
        ColumnStrings1(0, 2) = "Delay"
        ColumnStrings1(0, 3) = "Thrsh"
        ColumnStrings1(0, 4) = "Attk"
        ColumnStrings1(0, 5) = "Rels"
        ColumnStrings1(0, 6) = "Ratio"
        ColumnStrings1(0, 7) = "EQTP 1"
        ColumnStrings1(0, 8) = "EQLV 1"
        ColumnStrings1(0, 9) = "EQFQ 1"
        ColumnStrings1(0, 10) = "EQW 1"
        ColumnStrings1(0, 11) = "EQTP 2"
        ColumnStrings1(0, 12) = "EQLV 2"
        ColumnStrings1(0, 13) = "EQFQ 2"
        ColumnStrings1(0, 14) = "EQW 2"
        ColumnStrings1(0, 15) = "EQTP 3"
        ColumnStrings1(0, 16) = "EQLV 3"
        ColumnStrings1(0, 17) = "EQFQ 3"
        ColumnStrings1(0, 18) = "EQW 3"
        ColumnStrings1(0, 19) = "EQTP 4"
        ColumnStrings1(0, 20) = "EQLV 4"
        ColumnStrings1(0, 21) = "EQFQ 4"
        ColumnStrings1(0, 22) = "EQW 4"
        ColumnStrings1(0, 23) = "EQTP 5"
        ColumnStrings1(0, 24) = "EQLV 5"
        ColumnStrings1(0, 25) = "EQFQ 5"
        ColumnStrings1(0, 26) = "EQW 5"
        ColumnStrings1(0, 27) = "EQTP 6"
        ColumnStrings1(0, 28) = "EQLV 6"
        ColumnStrings1(0, 29) = "EQFQ 6"
        ColumnStrings1(0, 30) = "EQW 6"
        ColumnStrings1(0, 31) = "EQTP 7"
        ColumnStrings1(0, 32) = "EQLV 7"
        ColumnStrings1(0, 33) = "EQFQ 7"
        ColumnStrings1(0, 34) = "EQW 7"
        ColumnStrings1(0, 35) = "EQTP 8"
        ColumnStrings1(0, 36) = "EQLV 8"
        ColumnStrings1(0, 37) = "EQFQ 8"
        ColumnStrings1(0, 38) = "EQW 8"

        ' Params passes five selector values to DatGet. All five start as &HFFFFFFFF, which Visual
        ' Basic reads as the Integer -1, and index 0 keeps that value. Index 1 holds the device, 2
        ' the input/output flag, 3 the channel number within that side, and 4 the preset or band
        ' number.
        For i = 0 To 4
            Call Params.Add(&HFFFFFFFF)
        Next


        Params(1) = m_nDev

        ' Channels below the input count are inputs and keep their own index. The remaining
        ' channels are outputs numbered from 0; for example, with 4 inputs, Ch 5 queries output 1.
        ' Results go to column Ch + 1.
        For Ch = 0 To (InChCount(m_nDev) + OutChCount(m_nDev))
            ' Call up settings for devices one at a time.

            If (Ch < InChCount(m_nDev)) Then
                Params(2) = &H0          ' Input
                Params(3) = Ch
            Else
                Params(2) = &H1          ' Output
                Params(3) = (Ch - InChCount(m_nDev))
            End If
            Params(4) = 0               ' User Preset


            Dim ParmStr As String = "Int_LVL0"                ' Gain
            Dim ivalue As Integer = DatGet(ParmStr, Params)
            ' Gain is stored in quarter steps with an offset of 40. Raw 160 gives 160 / 4 - 40 =
            ' "0.00", and raw 0 gives "-40.00".
            ColumnStrings1(Ch + 1, 0) = Format((ivalue / 4) - 40, "0.00")

            ParmStr = "Int_POL0"                ' Polarity 
            ivalue = DatGet(ParmStr, Params)
            ' Raw 0 shows "+"; any other value shows "-".
            If (ivalue = 0) Then
                ColumnStrings1(Ch + 1, 1) = "+"
            Else
                ColumnStrings1(Ch + 1, 1) = "-"
            End If

            Dim delayTime As Single
            ParmStr = "Int_DLY3"                ' Delay
            delayTime = DatGet(ParmStr, Params)
            ' The raw delay is multiplied by a fixed factor, and the result is halved for the two
            ' product names tested here. Raw 96 gives "2.000" normally and "1.000" for those
            ' products, after Format rounds to three decimals.
            If (m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802") Then
                delayTime = (0.020833333333 * delayTime / 2)
            Else
                delayTime = 0.020833333333 * delayTime
            End If

            ColumnStrings1(Ch + 1, 2) = Format(delayTime, "0.000")

            Params(4) = 0                       ' Compressor Vals    User Preset 0
            ParmStr = "Int_CMT0"                ' Threshold
            ivalue = DatGet(ParmStr, Params)
            ' Threshold is stored in half steps with an offset of 20. Raw 30 gives 15 - 20 =
            ' "-5.0dB", and raw 40 gives "0.0dB".
            ColumnStrings1(Ch + 1, 3) = Format((ivalue / 2) - 20, "0.0") + "dB"
            ParmStr = "Int_CMA0"                ' Attack time
            ivalue = DatGet(ParmStr, Params)
            ' Raw values 0-6 map to 0.3-0.9 mS in 0.1 steps. Values of 7 or more map to whole
            ' milliseconds equal to raw - 6; raw 10 gives "4mS". The numeric time is kept for the
            ' release calculation. A negative raw value matches no branch, so the cell and time
            ' keep whatever they held before.
            If (ivalue < 7) Then
                If (ivalue = 0) Then
                    ColumnStrings1(Ch + 1, 4) = "0.3mS"
                    time = 0.3
                ElseIf (ivalue = 1) Then
                    ColumnStrings1(Ch + 1, 4) = "0.4mS"
                    time = 0.4
                ElseIf (ivalue = 2) Then
                    ColumnStrings1(Ch + 1, 4) = "0.5mS"
                    time = 0.5
                ElseIf (ivalue = 3) Then
                    ColumnStrings1(Ch + 1, 4) = "0.6mS"
                    time = 0.6
                ElseIf (ivalue = 4) Then
                    ColumnStrings1(Ch + 1, 4) = "0.7mS"
                    time = 0.7
                ElseIf (ivalue = 5) Then
                    ColumnStrings1(Ch + 1, 4) = "0.8mS"
                    time = 0.8
                ElseIf (ivalue = 6) Then
                    ColumnStrings1(Ch + 1, 4) = "0.9mS"
                    time = 0.9
                End If
            Else
                ColumnStrings1(Ch + 1, 4) = CStr(ivalue - 06) + "mS"
                time = ivalue - 06
            End If

            ' Release is computed from the attack time just read, so attack must be read first.
            ' Each raw step doubles the release.
            ParmStr = "Int_CMR0"                ' Release time
            ivalue = DatGet(ParmStr, Params)
            ' The product is formatted directly to one decimal place. For example,
            ' release raw 2 with a 0.5 mS attack gives 2^3 * 0.5 = 4, shown as "4.0mS", and raw 0
            ' with 0.3 mS gives 0.6, shown as "0.6mS".
            ColumnStrings1(Ch + 1, 5) = Format((2 ^ (ivalue + 1)) * time, "0.0") + "mS"
            ParmStr = "Int_CMX0"                ' Ratio
            ivalue = DatGet(ParmStr, Params)
            ' The ratio is raw + 1 to one: raw 0 gives "1:1" and raw 3 gives "4:1".
            ColumnStrings1(Ch + 1, 6) = CStr(ivalue + 1) + ":1"

            ' Params(4) selects the EQ band. Band i fills rows 7 + 4i (type) to 10 + 4i (width),
            ' so band 7 ends at row 38, the last label row.
            For i = 0 To 7
                Params(4) = i                       ' EQ value
                ParmStr = "Int_EQT0"                ' EQ type
                ivalue = DatGet(ParmStr, Params)
                ' Type 0 is parametric and 1 is low shelf. Any other value is shown as high shelf.
                If (ivalue = 0) Then
                    ColumnStrings1(Ch + 1, 7 + (i * 4)) = "PARA"
                ElseIf (ivalue = 1) Then
                    ColumnStrings1(Ch + 1, 7 + (i * 4)) = "LOSHLF"
                Else
                    ColumnStrings1(Ch + 1, 7 + (i * 4)) = "HISHLF"
                End If
                ParmStr = "Int_EQL0"                ' EQ Level dB
                ivalue = DatGet(ParmStr, Params)
                ' EQ level is stored in quarter steps with an offset of 30. Raw 120 gives "0.00
                ' dB", and raw 0 gives "-30.00 dB".
                ColumnStrings1(Ch + 1, 8 + (i * 4)) = _
                    Format((ivalue / 4) - 30, "0.00") + " dB"
                ParmStr = "Int_EQF0"                ' EQ Center Frequency
                ivalue = DatGet(ParmStr, Params)
                ' The center frequency is the raw value plus 20 Hz; raw 980 gives "1000Hz".
                ColumnStrings1(Ch + 1, 9 + (i * 4)) = CStr(ivalue + 20) + "Hz"
                ParmStr = "Int_EQB0"                ' EQ Bandwidth or Max Boost
                ivalue = DatGet(ParmStr, Params)
                ' The width row depends on the type already stored for this band. A parametric
                ' band shows (raw + 2) / 100 octaves, so raw 98 gives "1.00 Oc". A shelf shows its
                ' maximum boost: 6 dB for raw 0 and 12 dB otherwise.
                If (ColumnStrings1(Ch + 1, (7 + (i * 4))) = "PARA") Then
                    ColumnStrings1(Ch + 1, 10 + (i * 4)) = Format((ivalue + 2) / 100, "0.00") + " Oc"
                ElseIf (ivalue = 0) Then
                    ColumnStrings1(Ch + 1, 10 + (i * 4)) = "6 dB"
                Else
                    ColumnStrings1(Ch + 1, 10 + (i * 4)) = "12 dB"
                End If
            Next i                              ' Inc i

        Next      ' next channel.      Inc channel
        ' get the data from string array to table
        For j = 0 To 38         'this array really takes 39 rows 6 - 44
            ' Transposes the array: grid row j takes row j from every array column. The grid
            ' therefore shows one channel per column and one setting per row.
            For i = 0 To InChCount(m_nDev) + OutChCount(m_nDev)
                row(i) = ColumnStrings1(i, j)            ' First row of data
            Next
            vDataGridView.Rows.Add(row)
        Next
        ' Resizes the columns once all rows are added, so the widths fit the longest text in each
        ' column.
        vDataGridView.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' Builds the 32-row FBX table for the inputs: eight bands of four rows (type, level,
    ''' frequency, width), with band b in rows 4b to 4b + 3. Only columns 0 to InChCount are copied
    ''' into the grid. The freshly sized row array leaves the output columns empty.
    ''' </summary>
    Private Sub PopulateDataGridView2()

        Dim Ch As Integer
        Dim EQband As Integer
        Dim i As Integer
        Dim Params As ArrayList = New ArrayList

        Dim row As String()
        ' Create    an Array with 41 String variables (41 elements: 0-40)
        ReDim row(40)

        ColumnStrings2(0, 0) = "FBX Typ 1"
        ColumnStrings2(0, 1) = "FBX Lvl 1"
        ColumnStrings2(0, 2) = "FBX Frq 1"
        ColumnStrings2(0, 3) = "FBX BW 1"
        ColumnStrings2(0, 4) = "FBX Typ 2"
        ColumnStrings2(0, 5) = "FBX Lvl 2"
        ColumnStrings2(0, 6) = "FBX Frq 2"
        ColumnStrings2(0, 7) = "FBX BW 2"
        ColumnStrings2(0, 8) = "FBX Typ 3"
        ColumnStrings2(0, 9) = "FBX Lvl 3"
        ColumnStrings2(0, 10) = "FBX Frq 3"
        ColumnStrings2(0, 11) = "FBX BW 3"
        ColumnStrings2(0, 12) = "FBX Typ 4"
        ColumnStrings2(0, 13) = "FBX Lvl 4"
        ColumnStrings2(0, 14) = "FBX Frq 4"
        ColumnStrings2(0, 15) = "FBX BW 4"
        ColumnStrings2(0, 16) = "FBX Typ 5"
        ColumnStrings2(0, 17) = "FBX Lvl 5"
        ColumnStrings2(0, 18) = "FBX Frq 5"
        ColumnStrings2(0, 19) = "FBX BW 5"
        ColumnStrings2(0, 20) = "FBX Typ 6"
        ColumnStrings2(0, 21) = "FBX Lvl 6"
        ColumnStrings2(0, 22) = "FBX Frq 6"
        ColumnStrings2(0, 23) = "FBX BW 6"
        ColumnStrings2(0, 24) = "FBX Typ 7"
        ColumnStrings2(0, 25) = "FBX Lvl 7"
        ColumnStrings2(0, 26) = "FBX Frq 7"
        ColumnStrings2(0, 27) = "FBX BW 7"
        ColumnStrings2(0, 28) = "FBX Typ 8"
        ColumnStrings2(0, 29) = "FBX Lvl 8"
        ColumnStrings2(0, 30) = "FBX Frq 8"
        ColumnStrings2(0, 31) = "FBX BW 8"

        For i = 0 To 4
            Call Params.Add(&HFFFFFFFF)
        Next

        Params(1) = m_nDev

        For Ch = 0 To InChCount(m_nDev)
            ' Call up settings for devices one at a time.
            If (Ch < InChCount(m_nDev)) Then
                Params(2) = &H0          ' Input
                Params(3) = Ch
            Else
                Params(2) = &H1          ' Output
                Params(3) = (Ch - InChCount(m_nDev))
            End If

            ' Same selector layout as PopulateDataGridView1, except that Params(4) holds the FBX
            ' band number.
            For EQband = 0 To 7         ' 8 Bands of FBX Filters
                Params(4) = EQband      ' Fix Band
                Dim ivalue As Integer
                Dim ParmStr As String

                ParmStr = "Int_FTYP"                ' EQ type
                ivalue = DatGet(ParmStr, Params)
                ' Raw 0 shows FIX; any other value shows DYN.
                If (ivalue = 0) Then
                    ColumnStrings2(Ch + 1, (0 + (EQband * 4))) = "FIX"
                Else
                    ColumnStrings2(Ch + 1, (0 + (EQband * 4))) = "DYN"
                End If
                ParmStr = "Int_FLVL"                ' EQ Level dB
                ivalue = DatGet(ParmStr, Params)
                ' The level is in whole dB with an offset of 84. Raw 84 gives "0 dB", and raw 72
                ' gives "-12 dB".
                ColumnStrings2(Ch + 1, (1 + (EQband * 4))) = CStr(ivalue - 84) + " dB"

                ParmStr = "Int_FFRQ"                ' EQ Center Frequency
                ivalue = DatGet(ParmStr, Params)
                ' Unlike the EQ frequency, this value is shown without the +20 offset. Zero or a
                ' negative value shows OFF.
                If (ivalue > 0) Then
                    ColumnStrings2(Ch + 1, (2 + (EQband * 4))) = CStr(ivalue) + "Hz"
                Else
                    ColumnStrings2(Ch + 1, (2 + (EQband * 4))) = "OFF"
                End If
                ParmStr = "Int_FBNW"                ' Band Width
                ivalue = DatGet(ParmStr, Params)
                ' The width is (raw + 1) / 100 octaves; raw 19 gives "0.20 Oc".
                ColumnStrings2(Ch + 1, (3 + (EQband * 4))) = Format((ivalue + 1) / 100, "0.00") + " Oc"

            Next EQband                              ' Inc band

        Next      ' next channel.      Inc channel
        ' get the data from string array to table
        For j = 0 To 31         'this array really takes 32 rows 6 - 37
            ' Copies only the label column and the input columns.
            For i = 0 To InChCount(m_nDev)
                row(i) = ColumnStrings2(i, j)            ' First row of data
            Next
            vDataGridView.Rows.Add(row)
        Next
        vDataGridView.AutoResizeColumns()

    End Sub

    ''' <summary>
    ''' Builds the output table: low and high crossover settings (type, frequency, slope) in rows
    ''' 0-5, and the mix level from each of the eight inputs in rows 6-13. The channel loop starts
    ''' at the input count, so each pass takes the output branch with output index Ch - InChCount.
    ''' The input columns of ColumnStrings3 are left unset.
    ''' </summary>
    Private Sub PopulateDataGridView3()

        Dim Ch As Integer
        Dim i As Integer
        Dim j As Integer
        Dim Params As ArrayList = New ArrayList

        Dim row As String()
        ' Create    an Array with 41 String variables (41 elements: 0-40)
        ReDim row(40)

        ColumnStrings3(0, 0) = "XOVR Typ Lo"
        ColumnStrings3(0, 1) = "XOVR Frq Lo"
        ColumnStrings3(0, 2) = "XOVR Slp Lo"
        ColumnStrings3(0, 3) = "XOVR Typ Hi"
        ColumnStrings3(0, 4) = "XOVR Frq Hi"
        ColumnStrings3(0, 5) = "XOVR Slp Hi"
        ColumnStrings3(0, 6) = "Src In 1"
        ColumnStrings3(0, 7) = "Src In 2"
        ColumnStrings3(0, 8) = "Src In 3"
        ColumnStrings3(0, 9) = "Src In 4"
        ColumnStrings3(0, 10) = "Src In 5"
        ColumnStrings3(0, 11) = "Src In 6"
        ColumnStrings3(0, 12) = "Src In 7"
        ColumnStrings3(0, 13) = "Src In 8"

        For i = 0 To 4
            Call Params.Add(&HFFFFFFFF)
        Next

        Params(1) = m_nDev

        For Ch = InChCount(m_nDev) To (InChCount(m_nDev) + OutChCount(m_nDev))
            ' Call up settings for devices one at a time.
            If (Ch < InChCount(m_nDev)) Then
                Params(2) = &H0          ' Input
                Params(3) = Ch
            Else
                Params(2) = &H1          ' Output
                Params(3) = (Ch - InChCount(m_nDev))
            End If

            Dim ValueStore As Integer
            Dim ParmStr As String

            ' Params(4) selects the crossover band: 0 for low and 1 for high. Both bands read the
            ' same three parameter names.
            Params(4) = 0 ' Low band cross over

            ParmStr = "Int_XRT0"                ' Crossover type
            ValueStore = DatGet(ParmStr, Params)
            ' Type codes are 0 OFF, 1 Butt, 2 L-R and 3 Bessel. Any other value leaves the cell
            ' unchanged.
            If (ValueStore = 0) Then
                ColumnStrings3(Ch + 1, 0) = "OFF"
            ElseIf (ValueStore = 1) Then
                ColumnStrings3(Ch + 1, 0) = "Butt"
            ElseIf (ValueStore = 3) Then
                ColumnStrings3(Ch + 1, 0) = "Bessel"
            ElseIf (ValueStore = 2) Then
                ColumnStrings3(Ch + 1, 0) = "L-R"
            End If
            ParmStr = "Int_XRF0"                ' Crossover Frequency
            ValueStore = DatGet(ParmStr, Params)
            ' The frequency is raw + 20 Hz, so raw 80 gives "100Hz". Zero or a negative value
            ' shows OFF.
            If (ValueStore > 0) Then
                ColumnStrings3(Ch + 1, 1) = CStr(ValueStore + 20) + "Hz"
            Else
                ColumnStrings3(Ch + 1, 1) = "OFF"
            End If
            ParmStr = "Int_XRS0"                ' Crossover slope
            ValueStore = DatGet(ParmStr, Params)
            ' The slope is shown as (raw + 1) * 6 with no unit; raw 3 gives "24".
            ColumnStrings3(Ch + 1, 2) = CStr((ValueStore + 1) * 6)

            Params(4) = 1 ' High band cross over

            ParmStr = "Int_XRT0"                ' Crossover type
            ValueStore = DatGet(ParmStr, Params)
            If (ValueStore = 0) Then
                ColumnStrings3(Ch + 1, 3) = "OFF"
            ElseIf (ValueStore = 1) Then
                ColumnStrings3(Ch + 1, 3) = "Butt"
            ElseIf (ValueStore = 3) Then
                ColumnStrings3(Ch + 1, 3) = "Bessel"
            ElseIf (ValueStore = 2) Then
                ColumnStrings3(Ch + 1, 3) = "L-R"
            End If
            ParmStr = "Int_XRF0"                ' Crossover Frequency
            ValueStore = DatGet(ParmStr, Params)
            If (ValueStore > 0) Then
                ColumnStrings3(Ch + 1, 4) = CStr(ValueStore + 20) + "Hz"
            Else
                ColumnStrings3(Ch + 1, 4) = "OFF"
            End If
            ParmStr = "Int_XRS0"                ' Crossover slope
            ValueStore = DatGet(ParmStr, Params)
            ColumnStrings3(Ch + 1, 5) = CStr((ValueStore + 1) * 6)


            ' Params(4) here selects the source input j, whose mix level goes to row 6 + j.
            For j = 0 To 7
                Params(4) = j
                ParmStr = "Int_MIX0"          ' Input channel Mix values
                ValueStore = DatGet(ParmStr, Params)
                ' Raw 0 means OFF. Other values are quarter steps offset by 40.25: raw 161 gives
                ' "0.00 dB" and raw 1 gives "-40.00 dB".
                If (ValueStore = 0) Then
                    ColumnStrings3(Ch + 1, 6 + j) = "OFF"
                Else
                    ColumnStrings3(Ch + 1, 6 + j) = Format((ValueStore / 4) - 40.25, "0.00") + " dB"
                End If
            Next
        Next      ' next channel.      Inc channel
        ' get the data from string array to table
        For j = 0 To 14         'this array really takes 15 rows 6 - 20
            ' Copies every column, including the input columns that this method left unset.
            For i = 0 To InChCount(m_nDev) + OutChCount(m_nDev)
                row(i) = ColumnStrings3(i, j)            ' First row of data
            Next
            vDataGridView.Rows.Add(row)
        Next

        vDataGridView.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' Each of the three view menu items switches the grid to one table.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem1.Click
        Call Loadp1()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem2.Click
        Call Loadp2()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem3.Click
        Call Loadp3()
    End Sub

    ''' <summary>
    ''' The Populate methods only append rows, so the grid is cleared first. SetupDataGridView runs
    ''' again to reset the column names and ColumnHeader. Running the Populate method also refreshes
    ''' the array that printing reads.
    ''' </summary>
    Public Sub Loadp1()
        vDataGridView.SelectAll()
        vDataGridView.ClearSelection()
        vDataGridView.Rows.Clear()
        Call SetupDataGridView()
        Call PopulateDataGridView1()
    End Sub

    ''' <summary>
    ''' Same sequence as Loadp1, but it fills the FBX table and ColumnStrings2.
    ''' </summary>
    Public Sub Loadp2()
        vDataGridView.SelectAll()
        vDataGridView.ClearSelection()
        vDataGridView.Rows.Clear()
        Call SetupDataGridView()
        Call PopulateDataGridView2()
    End Sub

    ''' <summary>
    ''' Same sequence as Loadp1, but it fills the crossover and mixer table and ColumnStrings3.
    ''' </summary>
    Public Sub Loadp3()
        vDataGridView.SelectAll()
        vDataGridView.ClearSelection()
        vDataGridView.Rows.Clear()
        Call SetupDataGridView()
        Call PopulateDataGridView3()
    End Sub

    ''' <summary>
    ''' Sends four separate jobs, one per Print call. Before each call, Page picks the layout and a
    ''' Loadp call refills the array pd_PrintPage reads. Pages 1 and 2 both come from
    ''' ColumnStrings1: the first draws the inputs, the second the outputs. An exception at any step
    ''' shows its message and skips the remaining pages.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem4.Click
        Try
            printFont = New System.Drawing.Font("Arial", 10)
            Dim pd As New PrintDocument()
            AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage
            ' & has lower precedence than +, so m_nDev + 1 is computed first; device 0 appears as
            ' number 1 in the job name.
            pd.DocumentName = "Navigator #" & m_nDev + 1 & " Settings page 1"
            Page = 0
            Call Loadp1()
            pd.Print()
            pd.DocumentName = "Navigator #" & m_nDev + 1 & " Settings page 2"
            Page = 1
            Call Loadp1()
            pd.Print()
            pd.DocumentName = "Navigator #" & m_nDev + 1 & " Settings page 3"
            Page = 2
            Call Loadp2()
            pd.Print()
            pd.DocumentName = "Navigator #" & m_nDev + 1 & " Settings page 4"
            Page = 3
            Call Loadp3()
            pd.Print()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub pd_PrintPage(ByVal sender As Object, _
       ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Dim Ch As Integer
        Dim i As Integer
        Dim linesPerPage As Single = 0
        Dim Strn As String
        Dim begX As Single
        Dim begY As Single = 0
        Dim lineHeight As Single
        Dim Space As String = "                    "            ' Spacer

        Ch = 0
        begX = ev.MarginBounds.Left
        begY = ev.MarginBounds.Top
        linesPerPage = ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)

        ' Page 0 prints the label column and the input columns of ColumnStrings1, with headers
        ' ColumnHeader(0) to ColumnHeader(InChCount).
        If (Page = 0) Then

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Navigator settings for device # " & m_nDev + 1
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 1
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Page 1 - Input Gain, Polarity, Delay, Compressor and EQ"
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 2
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Printed on " & Now()
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 5
            Strn = ""
            For i = 0 To InChCount(m_nDev)
                ' Fields on a line are separated by tab characters rather than placed at fixed x
                ' positions.
                Strn = Strn + (ColumnHeader(i)) + Chr(9)
            Next i

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            'Draw Beginning line
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)

            Ch = Ch + 1

            Do While Ch < 45        '39 rows of data + color & header lines =  rows 3-38 of spreadsheet

                Strn = ""
                For i = 0 To InChCount(m_nDev)
                    Strn = Strn + (ColumnStrings1(i, Ch - 6)) + Chr(9)
                Next i

                If Strn Is Nothing Then Exit Do

                lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))

                ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                    begX, lineHeight)
                'Draw lines separating cells between lines
                Ch = Ch + 1
                ' Ch has already been incremented, but lineHeight still holds this row's y. Each
                ' rule therefore runs along the top of the row just drawn, and the rule after the
                ' loop closes the last row.
                ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Loop
            'Draw Ending line
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ' Closes the table below the last data row.
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            'draw lines separating cells in column dimension
            For i = 0 To InChCount(m_nDev) + 2
                ' Vertical rules are spaced every 55.5 units from the left margin and run from the
                ' header line down to the closing rule. There are InChCount + 3 of them.
                ev.Graphics.DrawLine(Pens.Black, i * 55.5F + begX, begY + (5 * printFont.GetHeight(ev.Graphics)), _
                                     i * 55.5F + begX, lineHeight)
            Next i

        ElseIf (Page = 1) Then

            ' Page 1 prints the output half of ColumnStrings1. Its header starts with a blank cell
            ' in place of the label heading.
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Navigator settings for device # " & m_nDev + 1
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                 begX, lineHeight)
            Ch = 1
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Page 2 - Output Gain, Polarity, Delay, Compressor and EQ"
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 2
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Printed on " & Now()
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)

            Ch = 5
            Strn = " " + Chr(9)
            For i = InChCount(m_nDev) + 1 To InChCount(m_nDev) + OutChCount(m_nDev) + 1
                Strn = Strn + (ColumnHeader(i)) + Chr(9)
            Next i

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)

            'Draw Beginning line
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Ch = Ch + 1

            Do While Ch < 45        '39 rows of data - Row title + color lines =  rows 3-38 of spreadsheet

                ' Each line starts with the row label from column 0, followed by the output
                ' columns only.
                Strn = ColumnStrings1(0, Ch - 6) + Chr(9)
                For i = InChCount(m_nDev) + 1 To InChCount(m_nDev) + OutChCount(m_nDev)
                    Strn = Strn + (ColumnStrings1(i, Ch - 6)) + Chr(9)
                Next i

                If Strn Is Nothing Then Exit Do

                lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, begX, lineHeight)
                'Draw lines separating cells between lines
                Ch = Ch + 1
                ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Loop
            'Draw Ending line
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            'draw lines separating cells in column dimension
            For i = 0 To InChCount(m_nDev) + 2
                ev.Graphics.DrawLine(Pens.Black, i * 55.5F + begX, begY + (5 * printFont.GetHeight(ev.Graphics)), _
                                     i * 55.5F + begX, lineHeight)
            Next i

        ElseIf (Page = 2) Then

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Navigator settings for device # " & m_nDev + 1
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                 begX, lineHeight)
            Ch = 1
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Page 3 - Input FBX"
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 2
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Printed on " & Now()
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 5
            Strn = " " + Chr(9)
            For i = 0 To InChCount(m_nDev)
                Strn = Strn + (ColumnHeader(i)) + Chr(9)
            Next i

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)

            'Draw Beginning line
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Ch = Ch + 1

            Do While Ch < 38        '32 rows of data plus color & header lines =  rows 3-38 of spreadsheet

                Strn = ""
                For i = 0 To InChCount(m_nDev)
                    Strn = Strn + (ColumnStrings2(i, Ch - 6)) + Chr(9)
                Next i

                If Strn Is Nothing Then Exit Do

                lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))

                ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                    begX, lineHeight)
                'Draw lines separating cells between lines
                Ch = Ch + 1
                ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Loop

            'Draw Ending line
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            'draw lines separating cells in column dimension
            For i = 0 To InChCount(m_nDev) + 2
                ' No rule is drawn at i = 1, so the first cell is 111 units wide.
                If i <> 1 Then
                    ev.Graphics.DrawLine(Pens.Black, i * 55.5F + begX, begY + (5 * printFont.GetHeight(ev.Graphics)), _
                                         i * 55.5F + begX, lineHeight)
                End If
            Next i

        ElseIf (Page = 3) Then

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Navigator settings for device # " & m_nDev + 1
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                 begX, lineHeight)
            Ch = 1
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ' Page 4 prints the output columns of ColumnStrings3, under a header that starts with
            ' two tabs.
            Strn = "Page 4 - Output Crossover and Mixer"
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 2
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            Strn = "Printed on " & Now()
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)
            Ch = 5
            Strn = " " + Chr(9) + Chr(9)
            For i = InChCount(m_nDev) + 1 To InChCount(m_nDev) + OutChCount(m_nDev) + 1
                Strn = Strn + (ColumnHeader(i)) + Chr(9)
            Next i

            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                begX, lineHeight)

            'Draw Beginning line
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Ch = Ch + 1

            Do While Ch < 20        'Crossover & mixer only take up 15 rows, including heading and color lines =  rows 3-38 of spreadsheet

                ' Pads the label with two spaces before the tab.
                Strn = ColumnStrings3(0, Ch - 6) + "  " + Chr(9)
                For i = InChCount(m_nDev) + 1 To InChCount(m_nDev) + OutChCount(m_nDev)
                    Strn = Strn + (ColumnStrings3(i, Ch - 6)) + Chr(9)
                Next i

                If Strn Is Nothing Then Exit Do

                lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))

                ev.Graphics.DrawString(Strn, printFont, System.Drawing.Brushes.Black, _
                    begX, lineHeight)
                'Draw lines separating cells between lines
                Ch = Ch + 1
                ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            Loop

            'Draw Ending line
            lineHeight = begY + (Ch * printFont.GetHeight(ev.Graphics))
            ev.Graphics.DrawLine(Pens.Black, begX, lineHeight, ev.MarginBounds.Width + 5, lineHeight)
            'draw lines separating cells in column dimension
            For i = 0 To InChCount(m_nDev) + 2
                ' Skips the rule at i = 1, as on page 3, which leaves room for the wider labels.
                If (i <> 1) Then
                    ev.Graphics.DrawLine(Pens.Black, i * 55.5F + begX, begY + (5 * printFont.GetHeight(ev.Graphics)), _
                                         i * 55.5F + begX, lineHeight)
                End If
            Next i

        End If

    End Sub
End Class
