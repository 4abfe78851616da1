' Exports the records of MemFileHreyf to a new, visible Excel workbook when btnExcel1 is clicked.
' The handler writes a merged title row, the run date and time, and a 13-column header row. It
' then reads records 1 to mRRN1 by relative record number and writes one sheet row per record,
' starting at row 6. The xlApp, xlBook, xlSheet and xlRange fields carry the Excel objects from
' step to step. The progress bar, wait cursor and Msg text show progress while the rows are
' written.
Imports System.Windows.Forms
Imports System.IO
Imports System.Threading

Imports Excel = Microsoft.Office.Interop.Excel

Namespace PelsaTix
Partial Public Class Hreyfingar
    Inherits System.Windows.Forms.Form


    'Hér er excel 1 takki  --Excel flipaframsetning

    Private Sub btnExcel1_Click(sender As Object, e As EventArgs) Handles btnExcel1.Click

        Dim i As String = Space(35)

        wVarGertExcel = CChar("1")

        Dim numbers As Decimal
        ' mRRN1 sets both the progress bar maximum and the loop's upper bound, so the bar advances
        ' one step per record written.
        numbers = mRRN1

        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        progressBar1.Maximum = CInt(numbers)
        progressBar1.Step = 1

        Refresh()
        Cursor = Cursors.WaitCursor

        xlApp = New Excel.ApplicationClass
        xlBook = xlApp.Workbooks.Add
        ' Excel is made visible before any cells are filled, so rows appear while the loop runs.
        xlApp.Visible = True

        xlApp.WindowState = Excel.XlWindowState.xlNormal
        ' The later xlApp.Cells writes address the active sheet, which in a newly added workbook
        ' is this first sheet.
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)
        xlSheet.Name = "Hreyfingar"


        'Stafsetning f. og t. dags


        wDagur = 0
        wklukkudagur = Now

        ' Day, month and hour are not zero-padded. Padding to a fixed width is undone by
        ' the Trim calls when the cells are written.
        i = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(CStr(wklukkudagur.Day) & "." & CStr(wklukkudagur.Month) & "." & CStr(wklukkudagur.Year), 35)
        ' Minutes are padded to two digits, so 9 hours 5 minutes is written as 9:05.
        Wklukka = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(CStr(wklukkudagur.Hour) & ":" & wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength("Kl. " & Wklukka, 30)
        xlSheet.Cells(1, 1) = "Íbúasýn - Hreyfingar m.v keyrsludag - " & lblFyrirsogn.Text & " " & "Frá: " & dateTimePickerFra.Text & " " & "Til: " & dateTimePickerTil.Text


        ' The title is merged across A to M, the same 13 columns as the header row 5.
        xlRange = xlSheet.Range("A1", "M1")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Merge()
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlThin
        End With


        xlApp.Cells(2, 1) = "Gert: " & i.Trim
        xlApp.Cells(3, 1) = Wtimi.Trim

        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        'Penni, byrjun lína súlu
        xlApp.Cells(5, 1) = "Kennitala"
        xlApp.Cells(5, 2) = "Nafn"
        xlApp.Cells(5, 3) = "Heimili"
        xlApp.Cells(5, 4) = "Póstnr"
        xlApp.Cells(5, 5) = "Sveitarfél"
        xlApp.Cells(5, 6) = "Staðgreinir "
        xlApp.Cells(5, 7) = "Sv.fél. var"
        xlApp.Cells(5, 8) = "Br.dagur "
        xlApp.Cells(5, 9) = "Brdag/Keyrslud"
        xlApp.Cells(5, 10) = "Keyrsludagur"
        xlApp.Cells(5, 11) = "Núv.fjölsk.númer"
        xlApp.Cells(5, 12) = "Kyn"
        xlApp.Cells(5, 13) = "Ríkisfang"



        xlRange = xlSheet.Range("A5", "M5")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlHairline
        End With

        Dim startnum1 As String
        Dim endnum As String
        startnum1 = "B5"
        endnum = "C5"

        ' The Nafn and Heimili headers (B5:C5) are left aligned, overriding the centering just
        ' applied to row 5.
        xlRange = xlSheet.Range(startnum1, endnum)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

        End With

        Dim ekkigoto As Char

        Dim aa As Decimal
        Dim cc As Decimal
        Dim bb As Decimal


        ' bb is the sheet row for the next record. Record aa lands on row aa + 5, so with three
        ' records rows 6 to 8 are filled.
        bb = 6

        ekkigoto = CChar("0")
        cc = mRRN1
        aa = 1
        While aa <= cc
            ekkitil = CChar("0")

            ' Reads record number aa of MemFileHreyf. The cells below take mKtal and the other m
            ' fields as they stand after this call.
            MemFileHreyf.ChainRRN("*FILE", CInt(aa), False, jn(98))
            ' A true value in the thread's "%notfound" data slot marks the read as failed.
            If ekkitil = CChar("0") AndAlso Not CBool(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = CChar("0")
            Else
                ekkitil = CChar("1")
            End If

            ' The loop stops at the first failed read. Fewer than mRRN1 rows may then be written,
            ' and the progress bar stops short of its maximum.
            If ekkigoto <> CChar("0") OrElse ekkitil = CChar("1") Then
                Exit While
            End If



            progressBar1.PerformStep()
            progressBar1.Refresh()

            xlApp.Cells(bb, 1) = mKtal
            xlApp.Cells(bb, 2) = mNafn
            xlApp.Cells(bb, 3) = mHeim
            xlApp.Cells(bb, 4) = mPonr
            xlApp.Cells(bb, 5) = mSvfe
            xlApp.Cells(bb, 6) = mStadgr
            xlApp.Cells(bb, 7) = mSvfv
            xlApp.Cells(bb, 8) = mBrdags
            xlApp.Cells(bb, 9) = mTegund
            xlApp.Cells(bb, 10) = mKdag
            xlApp.Cells(bb, 11) = mFjolsk
            ' Kyn codes 1 to 4 map to Karl, Kona, Drengur and Stúlka. Any other code leaves column
            ' 12 empty for that row.
            If mKyn = "1" Then
                xlApp.Cells(bb, 12) = "Karl"
            Else
                If mKyn = "2" Then
                    xlApp.Cells(bb, 12) = "Kona"
                Else
                    If mKyn = "3" Then
                        xlApp.Cells(bb, 12) = "Drengur"
                    Else
                        If mKyn = "4" Then
                            xlApp.Cells(bb, 12) = "Stúlka"
                        End If
                    End If
                End If
            End If



            xlApp.Cells(bb, 13) = mRfang

            bb = bb + 1


            aa = aa + 1


        End While

        ' Column A, column D and columns E to M get centered 9 point Arial and text format "@"
        ' from row 6 to row bb. Columns B and C keep their default formatting.
        startnum1 = "A" & (6).ToString
        endnum = "A" & (bb).ToString
        xlRange = xlSheet.Range(startnum1, endnum)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"
        End With

        startnum1 = "D" & (6).ToString
        endnum = "D" & (bb).ToString
        xlRange = xlSheet.Range(startnum1, endnum)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"
        End With

        startnum1 = "E" & (6).ToString
        endnum = "M" & (bb).ToString
        xlRange = xlSheet.Range(startnum1, endnum)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"
        End With


        ' AutoFit runs after all values and formats are set, so column widths match the final
        ' content.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()


        progressBar1.Visible = False
        Cursor = Cursors.Default


        Msg.Text = "Búið að skrifa, er að birta Excel..."
        ' The message box is modal to this form, and focus moves to btnExit only after it is
        ' closed.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega",
                "Íbúasýn - Excel yfirfærslu lokið",
                MessageBoxButtons.OK, MessageBoxIcon.Information,
                MessageBoxDefaultButton.Button1)

        btnExit.Focus()

    End Sub


End Class
End Namespace
