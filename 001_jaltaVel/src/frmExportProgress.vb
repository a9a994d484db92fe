' Shows export progress as a one-column grid with one row per exported page, polling the export
' component every 100 ms. Each timer tick asks GetExportProgress for entry 0, 1, 2 and so on until
' it returns a negative value, and turns each entry into per-page RowData rows in m_Entries. The
' tick then raises GeneralProgressUpdated with overall page totals and a hide flag, and updates
' the grid through RefreshView. RefreshView copies m_Entries into the grid rows, and the nested
' progress cell paints each row's RowData as a bar with text. RestartGeneralProgress records how
' many entries were already finished, so later totals skip them, and restarts the hide countdown
' that the tick uses.
Imports System.ComponentModel
Imports System.Drawing.Imaging


Partial Public Class frmExportProgress

    ''' <summary>
    ''' One grid row, describing a single page of an exported document; the tick fills it, and the
    ''' progress cell's Paint reads value, text, bFirstPageOfDocument, ForeColor and ForeColor2 from
    ''' it.
    ''' </summary>
    Structure RowData
        ''' <summary>
        ''' Page progress in percent: 100 for pages before the current one, 0 for pages after it,
        ''' and the reported progress for the current page.
        ''' </summary>
        Public value As Integer
        Public text As String
        Public DocID As String
        Public iPageIndex As Integer
        Public bLastPageOfDocument As Boolean
        Public bFirstPageOfDocument As Boolean
        Public bLastPageOfLastDocument As Boolean
        Public Dirty As Boolean
        Public ForeColor As Color
        Public ForeColor2 As Color

        Public iCurrentPageIndex As Integer
        Public iPagecount As Integer
        Public iExportResult As Integer
        Public strFinalFilename As String

        ''' <summary>
        ''' check for equality but ignore the Dirty flag
        ''' </summary>
        Public Function IsEqual(ByVal rval As RowData) As Boolean
            Dim bEqual As Boolean = False
            Dim iCount As Integer = 0

            'dirty flag is ignored in comparison
            If value <> rval.value Then iCount += 1

            If iCurrentPageIndex <> rval.iCurrentPageIndex Then iCount += 1

            If iPagecount <> rval.iPagecount Then iCount += 1


            If iCount = 0 Then
                bEqual = True
            Else
                bEqual = False
            End If

            Return bEqual
        End Function

    End Structure

    ''' <summary>
    ''' Source of all progress data; while it is Nothing, both the tick and RestartGeneralProgress
    ''' return without doing anything.
    ''' </summary>
    Private mSceyeSphere As SceyeSphereNet.clsSceyeSphere
    Private WithEvents m_tmrRefresh As Timer
    ''' <summary>
    ''' Rebuilt from scratch on every tick; RefreshView mirrors it row for row into the grid.
    ''' </summary>
    Private m_Entries As List(Of RowData)
    Private m_ForeColor As Color
    ''' <summary>
    ''' Gradient overlay color copied into each new RowData; SetBackgroundColor changes it, and the
    ''' change shows from the next tick on.
    ''' </summary>
    Private m_ForeColor2 As Color

    Public Sub SetBackgroundColor(ByVal bgColor As Color)
        Me.m_ForeColor2 = bgColor
    End Sub


    ''' <summary>
    ''' maxVal and progress are the summed page counts and current page indexes of the entries not
    ''' skipped through mIgnoreProgressCount; hide turns True once the hide countdown has run out.
    ''' </summary>
    Public Event GeneralProgressUpdated(ByVal maxVal As Integer, ByVal progress As Integer, ByVal hide As Boolean)
    ''' <summary>
    ''' A full refresh rebuilds the column and all rows. A partial one only rewrites the existing
    ''' rows, and returns False when the entry count differs from the row count, which the tick
    ''' answers with a full refresh. Each row holds its RowData both as its only cell value and as
    ''' its Tag.
    ''' </summary>
    Private Function RefreshView(ByVal bFullRefresh As Boolean) As Boolean
        Dim bSuccess As Boolean = False
        Me.SuspendLayout()

        'store first row that needs to be made visible  in this variable:
        Dim iFirstRowToShow As Integer = 0

        If bFullRefresh = True Then

            DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = Color.LightGray

            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            Dim progCol As New DataGridViewProgressColumn


            DataGridView1.Columns.Add(progCol)
            DataGridView1.ColumnCount = 1
            Dim index As Integer
            'add new entries
            For index = 0 To m_Entries.Count - 1
                Dim newValue As RowData
                newValue = m_Entries.Item(index)
                Dim newRow As New DataGridViewRow
                newRow.SetValues(newValue)
                newRow.Tag = newValue
                DataGridView1.Rows.Add(newRow)
            Next

            bSuccess = True
        Else
            Dim startRowIndex As Integer = 0
            Dim iToRow As Integer = m_Entries.Count
            If iToRow > DataGridView1.Rows.Count Then
                bSuccess = False
            ElseIf m_Entries.Count < DataGridView1.Rows.Count Then
                bSuccess = False
            Else
                For index As Integer = startRowIndex To iToRow - 1
                    Dim newValue As RowData
                    newValue = m_Entries.Item(index)
                    Dim currentRow As DataGridViewRow = DataGridView1.Rows(index)

                    ' Ends up holding the last finished row, so the view follows the export
                    ' forward.
                    If newValue.value >= 100 Then
                        iFirstRowToShow = index
                    End If

                    currentRow.SetValues(newValue)
                    currentRow.Tag = newValue
                Next
                bSuccess = True
            End If

        End If

        Me.ResumeLayout()

        'enforce refresh of the grid:
        If DataGridView1.Height > 10 And DataGridView1.Width > 10 Then
            If DataGridView1.Rows.Count > 0 Then
                ' Puts the last finished row about ten rows below the top: a last finished row 25
                ' shows row 15 first, while row 7 shows row 7 first. After a full refresh
                ' iFirstRowToShow stays 0, so the grid jumps to its first row.
                If iFirstRowToShow > 10 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = iFirstRowToShow - 10
                Else
                    DataGridView1.FirstDisplayedScrollingRowIndex = iFirstRowToShow
                End If
            End If
        End If
        Return bSuccess
    End Function


    ''' <summary>
    ''' Starts the 100 ms polling timer and builds the empty one-column grid; the hide countdown
    ''' starts at 10, and no entries are skipped yet.
    ''' </summary>
    Public Sub New(ByRef aSceyeSphere As SceyeSphereNet.clsSceyeSphere)
        Me.InitializeComponent()

        mSceyeSphere = aSceyeSphere

        m_tmrRefresh = New Timer()
        m_tmrRefresh.Interval = 100
        m_tmrRefresh.Enabled = True

        m_Entries = New List(Of RowData)
        m_ForeColor = System.Drawing.Color.Green
        m_ForeColor2 = System.Drawing.Color.White
        RefreshView(True)
        mIgnoreProgressCount = 0
        mHideDelay = 10

    End Sub


    Private mIgnoreProgressCount As Integer
    Private mHideDelay As Integer

    ''' <summary>
    ''' Counts the entries that are already finished (result 0), which the tick then leaves out of
    ''' its totals, and resets the hide countdown to 65 ticks.
    ''' </summary>
    Public Sub RestartGeneralProgress()

        If Me.mSceyeSphere Is Nothing Then Exit Sub
        If m_tmrRefresh.Enabled = False Then
            m_tmrRefresh.Enabled = True
        End If

        Dim strDocID As String = ""
        Dim iPageIndex As Integer = 0
        Dim iPageCount As Integer = 0
        Dim iPageExportProgress As Integer = 0
        Dim iPageExportResult As Integer = 0


        Dim index As Integer = 0
        Dim iReturnValue As Integer = 0

        Dim strFinalFilename As String = ""

        m_Entries.Clear()

        'get all progress stuff:
        Me.mIgnoreProgressCount = 0
        ' A negative return ends the walk; each non-negative call describes the entry at index
        ' through the values read after it.
        iReturnValue = mSceyeSphere.GetExportProgress(index, strDocID, iPageIndex, iPageCount, iPageExportProgress, iPageExportResult, strFinalFilename)
        While iReturnValue >= 0

            index = index + 1
            If iPageExportResult = 0 Then
                ' The count starts again at 0 on each call (see above the loop), so it holds the
                ' entries already finished now.
                Me.mIgnoreProgressCount += 1
            End If

            iReturnValue = mSceyeSphere.GetExportProgress(index, strDocID, iPageIndex, iPageCount, iPageExportProgress, iPageExportResult, strFinalFilename)
        End While

        ' The tick lowers this by one on each tick where the totals match, and reports hide only
        ' once it drops below zero, so at least 66 matching ticks pass before the first hide.
        mHideDelay = 65



    End Sub



    Private Sub m_tmrRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrRefresh.Tick
        ' The timer is off while one poll runs, and it is switched back on on every exit path,
        ' including after an exception.
        m_tmrRefresh.Enabled = False
        If mSceyeSphere Is Nothing Then
            m_tmrRefresh.Enabled = True
            Exit Sub
        End If
        Try
            Dim strDocID As String = ""
            Dim iPageIndex As Integer = 0
            Dim iPageCount As Integer = 0
            Dim iPageExportProgress As Integer = 0
            Dim iPageExportResult As Integer = 0
            Dim strFinalFilename As String = ""


            Dim index As Integer = 0
            Dim iReturnValue As Integer = 0

            Dim iMaxPagecounter As Integer = 0
            Dim iExportPagecounter As Integer = 0

            m_Entries.Clear()

            'get all progress stuff:
            iReturnValue = mSceyeSphere.GetExportProgress(index, strDocID, iPageIndex, iPageCount, iPageExportProgress, iPageExportResult, strFinalFilename)
            While iReturnValue >= 0

                index = index + 1

                ' One RowData is reused for all pages of the entry; because it is a structure,
                ' each Add stores a copy holding that page's text and value.
                Dim newData As RowData = Nothing
                With newData
                    .ForeColor = Me.m_ForeColor
                    .ForeColor2 = Me.m_ForeColor2

                    .DocID = strDocID
                    .iCurrentPageIndex = iPageIndex
                    .iPagecount = iPageCount
                    .iExportResult = iPageExportResult
                    .strFinalFilename = strFinalFilename


                    Dim ip As Integer = 0
                    ' An entry with zero pages adds no rows.
                    For ip = 0 To iPageCount - 1
                        If ip = 0 Then
                            .text = strFinalFilename & " (" & iPageCount & " Pages) - Page " & (ip + 1)
                            .bFirstPageOfDocument = True
                        Else
                            .text = "Page " & (ip + 1)
                            .bFirstPageOfDocument = False
                        End If

                        ' Example: 4 pages, iPageIndex 2, progress 40 and result 1 give the values
                        ' 100, 100, 40 and 0.
                        If ip = iPageIndex Then
                            .value = iPageExportProgress
                        ElseIf ip < iPageIndex Then
                            .value = 100
                        ElseIf ip > iPageIndex Then
                            .value = 0
                        End If

                        ' Result 0 forces every page to 100 and result 2 forces every page to 0,
                        ' overriding the per-page values set above.
                        If iPageExportResult = 0 Then
                            .value = 100
                        ElseIf iPageExportResult = 2 Then
                            .value = 0
                        End If

                        m_Entries.Add(newData)
                    Next
                    'sort out 'ignore items from previous export 
                    If index > mIgnoreProgressCount Then
                        ' index is already one-based here, so with mIgnoreProgressCount 2 the
                        ' first two entries stay out of both totals.
                        iMaxPagecounter += iPageCount
                        iExportPagecounter += iPageIndex
                    End If
                End With

                iReturnValue = mSceyeSphere.GetExportProgress(index, strDocID, iPageIndex, iPageCount, iPageExportProgress, iPageExportResult, strFinalFilename)
            End While

            Dim bHide As Boolean = False
            ' Also true when no entry is counted, since both totals are then 0. The countdown is
            ' not reset when the totals differ, and after it runs out it is held at 0, so each
            ' later matching tick reports hide again.
            If iMaxPagecounter = iExportPagecounter Then
                mHideDelay -= 1
            End If

            If mHideDelay < 0 Then
                mHideDelay = 0
                bHide = True
            End If

            RaiseEvent GeneralProgressUpdated(iMaxPagecounter, iExportPagecounter, bHide)

            ' A partial refresh fails whenever the number of page rows has changed, for example
            ' when an entry was added.
            If RefreshView(False) = False Then
                'enforce full refresh
                Me.RefreshView(True)
            End If
        Catch ex As Exception

            ' Exceptions are swallowed, so polling carries on with the next tick.
            Me.m_tmrRefresh.Enabled = True
        End Try

        m_tmrRefresh.Enabled = True
    End Sub

    ''' <summary>
    ''' Image column whose cells paint a progress bar instead of an image.
    ''' </summary>
    Private Class DataGridViewProgressColumn
        Inherits DataGridViewImageColumn
        Public Sub New()
            CellTemplate = New DataGridViewProgressCell()
        End Sub
    End Class

    Private Class DataGridViewProgressCell
        Inherits DataGridViewImageCell

        ''' <summary>
        ''' Overwritten with the row's ForeColor on every paint; the green set in the constructor
        ''' only stands until then.
        ''' </summary>
        Private m_DrawColor As System.Drawing.Color

        Sub New()
            MyBase.ValueType = Type.GetType("Integer")
            Me.m_DrawColor = Color.FromArgb(255, Color.Green)
        End Sub

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object

            ' A blank 1x1 image, created once per cell instance, is returned for every value, so
            ' the base image cell never has to format the RowData itself; all visible content is
            ' drawn in Paint.
            Static NoImage As New Bitmap(1, 1, PixelFormat.Format32bppArgb)
            Return NoImage
        End Function


        ''' <summary>
        ''' Only RowData values are drawn, and any other value leaves the cell unpainted. The base
        ''' paint draws the cell on a white background first, and then the bar, the page text and
        ''' the percentage are drawn over it.
        ''' </summary>
        Protected Overrides Sub Paint(ByVal g As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)

            If Not value Is Nothing Then
                If value.GetType.Name.Equals("RowData") Then
                    Dim newValue As RowData = value

                    Dim iPct As Integer = newValue.value
                    m_DrawColor = newValue.ForeColor

                    Dim percent As Single
                    ' A value of 75 gives 0.75, the share of the cell width, less a 2 px margin on
                    ' each side, that the bar covers.
                    percent = iPct / 100.0

                    cellStyle.BackColor = Color.White
                    Dim myBrush As Brush = New SolidBrush(m_DrawColor)
                    Dim myBrushText As Brush = New SolidBrush(cellStyle.ForeColor)

                    MyBase.Paint(g, clipBounds, cellBounds, _
                      rowIndex, cellState, value, _
                           formattedValue, errorText, cellStyle, _
                        advancedBorderStyle, paintParts)


                    If percent >= 0 Then
                        ' draw dataviz image:
                        Dim lg1 As New Drawing2D.LinearGradientBrush(cellBounds, Color.FromArgb(240, newValue.ForeColor2), Color.FromArgb(60, newValue.ForeColor2), Drawing2D.LinearGradientMode.Horizontal)
                        g.FillRectangle(myBrush, cellBounds.X + 2, cellBounds.Y + 2, Convert.ToInt32(percent * (cellBounds.Width - 4)), cellBounds.Height - 4)
                        ' A ForeColor2 gradient fading from alpha 240 to 60 is laid over the solid
                        ' bar. Example for a 204 px wide cell at 50 %: both are 100 px wide.
                        g.FillRectangle(lg1, New Rectangle(cellBounds.X + 2, cellBounds.Y + 2, CType(percent * (cellBounds.Width - 4), Integer), cellBounds.Height - 4))
                        Dim percClientSF As New StringFormat
                        With percClientSF
                            .Alignment = StringAlignment.Far
                            .LineAlignment = StringAlignment.Center
                        End With

                        Dim drawFormat As New StringFormat
                        With drawFormat
                            .Alignment = StringAlignment.Near
                            .LineAlignment = StringAlignment.Center
                        End With


                        Dim boldFont As Font = New Font(cellStyle.Font, FontStyle.Bold)
                        ' Finished pages get bold text, and pages after the first are indented by
                        ' five spaces so that they read as children of the document's first row.
                        If newValue.value = 100 Then
                            If (Not newValue.bFirstPageOfDocument) Then
                                g.DrawString(Space(5) & newValue.text, boldFont, myBrushText, cellBounds, drawFormat)
                            Else
                                g.DrawString(newValue.text, boldFont, myBrushText, cellBounds, drawFormat)
                            End If
                        Else
                            If (Not newValue.bFirstPageOfDocument) Then
                                g.DrawString(Space(5) & newValue.text, cellStyle.Font, myBrushText, cellBounds, drawFormat)
                            Else
                                g.DrawString(newValue.text, cellStyle.Font, myBrushText, cellBounds, drawFormat)
                            End If
                        End If

                        ' The percentage is right-aligned within the same bounds, while the page
                        ' text is left-aligned.
                        g.DrawString(iPct.ToString + " %", cellStyle.Font, myBrushText, cellBounds, percClientSF)
                        lg1.Dispose()
                        boldFont.Dispose()
                        percClientSF.Dispose()
                        drawFormat.Dispose()
                    Else
                        'draw selected state when a row is selected
                        If Not Me.DataGridView.CurrentCell Is Nothing AndAlso Me.DataGridView.CurrentCell.RowIndex = rowIndex Then
                            ' A negative value skips the bar and shows only the number near the
                            ' top left, drawn in the selection fore color when this row holds the
                            ' current cell.
                            g.DrawString(iPct.ToString + " %", cellStyle.Font, New SolidBrush(cellStyle.SelectionForeColor), cellBounds.X + 6, cellBounds.Y + 2)
                        Else
                            g.DrawString(iPct.ToString + " %", cellStyle.Font, myBrushText, cellBounds.X + 6, cellBounds.Y + 2)
                        End If
                    End If
                    myBrush.Dispose()
                    myBrushText.Dispose()
                End If
            End If
        End Sub
    End Class

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmExportProgress_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close request, from Button1 or the title bar, is cancelled and the form hidden, so
        ' the instance and its timer keep running. Application exit and shutdown close it.
        If e.CloseReason = CloseReason.ApplicationExitCall Or e.CloseReason = CloseReason.WindowsShutDown Then Exit Sub
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
