' Loads one schedule row into the form's controls. leer_horario reads named columns from an ADODB
' recordset that the caller has already positioned, and writes each value into a fixed
' DateTimePicker or CheckBox. Each of the 56 time columns goes through the same test: null or
' empty text shows as midnight, and any other value is parsed with CDate and rewritten as a
' long-time string. Three further columns set the three check boxes. The column-to-control mapping
' is written out block by block, so renaming a column or a picker means editing the matching block
' here. A single Catch handles every failure and stops the load at the first field that cannot be
' read or converted.
Partial Public Class frm_horarios
    Inherits Form

    ''' <summary>
    ''' Reads only the current row of rst83 and never moves, closes or updates the recordset, so the
    ''' caller keeps ownership of the cursor and its position. There is no return value: the result
    ''' is the state of DateTimePicker1 to DateTimePicker56 and CheckBox1 to CheckBox3 after the
    ''' call. Call it only while the recordset holds a row. With no current row, or with a column
    ''' name missing from the recordset, the first Fields lookup fails and control goes straight to
    ''' the Catch.
    ''' </summary>
    Private Sub leer_horario(ByVal rst83 As ADODB.Recordset)

        ' One Try wraps all 59 column reads instead of one per field. The blocks run strictly top
        ' to bottom, and the first exception skips every block after it. The order of the blocks
        ' therefore decides which controls still hold their old values after a failure.
        Try

            ' Pattern for every time block that follows: DBNull and empty text both mean no time
            ' and show as midnight, and anything else must be text that CDate can read. DBNull is
            ' tested first, and only a non-null value reaches the empty-text test in the Else
            ' branch.
            If IsDBNull(rst83.Fields("lun_ap1").Value) Then
                ' CDate("00:00:00") gives midnight on the default date, and LongTime keeps only
                ' the time. The picker therefore receives the current culture's midnight string,
                ' for example "00:00:00" under a 24-hour culture or "12:00:00 AM" under en-US.
                DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                ' A column stored as a zero-length string is not DBNull, so it gets past the first
                ' test. ToString then yields "" and it gets the same midnight result as a null.
                If rst83.Fields("lun_ap1").Value.ToString = "" Then
                    DateTimePicker1.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                    ' Worked example: a stored time of 08:30 turns into text through ToString,
                    ' CDate parses that text back into a Date, and FormatDateTime with LongTime
                    ' drops any date part. The picker gets "08:30:00" under a 24-hour culture.
                    ' Text that CDate cannot read, such as "8h30", throws InvalidCastException and
                    ' jumps to the Catch.
                    DateTimePicker1.Text = FormatDateTime(CDate(rst83.Fields("lun_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' Pickers 1 to 7 take the _ap1 columns in the suffix order lun, mar, mie, jue, vie,
            ' sab, dom. Picker 1 takes lun_ap1, picker 2 takes mar_ap1, and so on.
            If IsDBNull(rst83.Fields("mar_ap1").Value) Then
                DateTimePicker2.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mar_ap1").Value.ToString = "" Then
                DateTimePicker2.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' ToString and CDate both use the current culture. A Date value read from the
                ' column therefore round-trips to the same time, whatever the regional time
                ' format.
                DateTimePicker2.Text = FormatDateTime(CDate(rst83.Fields("mar_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' mie_ap1 fills DateTimePicker3 with the same null, empty and parse rules. Only the
            ' column name and the target picker differ from block to block.
            If IsDBNull(rst83.Fields("mie_ap1").Value) Then
                DateTimePicker3.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mie_ap1").Value.ToString = "" Then
                DateTimePicker3.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker3.Text = FormatDateTime(CDate(rst83.Fields("mie_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' Example of a partial load: if jue_ap1 holds text that CDate rejects, pickers 1 to 3
            ' already show the new row's times. Picker 4 and every control after it keep whatever
            ' they held before the call.
            If IsDBNull(rst83.Fields("jue_ap1").Value) Then
                DateTimePicker4.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("jue_ap1").Value.ToString = "" Then
                DateTimePicker4.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker4.Text = FormatDateTime(CDate(rst83.Fields("jue_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' vie_ap1 goes to DateTimePicker5. Adding or removing a block here shifts nothing
            ' else, because each block names its own column and its own picker.
            If IsDBNull(rst83.Fields("vie_ap1").Value) Then
                DateTimePicker5.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("vie_ap1").Value.ToString = "" Then
                DateTimePicker5.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker5.Text = FormatDateTime(CDate(rst83.Fields("vie_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' sab_ap1 goes to DateTimePicker6. A value with both a date and a time still lands as
            ' a time only, because LongTime formatting discards the date before the picker's Text
            ' is set.
            If IsDBNull(rst83.Fields("sab_ap1").Value) Then
                DateTimePicker6.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("sab_ap1").Value.ToString = "" Then
                DateTimePicker6.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker6.Text = FormatDateTime(CDate(rst83.Fields("sab_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' dom_ap1 closes the first set of seven. Once this block completes, DateTimePicker1 to
            ' DateTimePicker7 have all been set from this row, whichever branch each took.
            If IsDBNull(rst83.Fields("dom_ap1").Value) Then
                DateTimePicker7.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("dom_ap1").Value.ToString = "" Then
                DateTimePicker7.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker7.Text = FormatDateTime(CDate(rst83.Fields("dom_ap1").Value.ToString), DateFormat.LongTime)
                End If

            End If


            ' The _ci1 columns fill pickers 8 to 14. These are the _ap1 positions plus seven, and
            ' the suffix order is the same, so lun_ci1 goes to picker 8 and dom_ci1 to picker 14.
            If IsDBNull(rst83.Fields("lun_ci1").Value) Then
                DateTimePicker8.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("lun_ci1").Value.ToString = "" Then
                DateTimePicker8.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' Worked example: a stored 17:45 comes out as "17:45:00" under a 24-hour culture
                ' and as "5:45:00 PM" under en-US. Either string is what gets written to
                ' DateTimePicker8.Text.
                DateTimePicker8.Text = FormatDateTime(CDate(rst83.Fields("lun_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' mar_ci1 to DateTimePicker9. Each block tests DBNull and empty text separately, so
            ' the null and empty cases can be told apart here if they ever need different
            ' defaults.
            If IsDBNull(rst83.Fields("mar_ci1").Value) Then
                DateTimePicker9.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mar_ci1").Value.ToString = "" Then
                DateTimePicker9.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker9.Text = FormatDateTime(CDate(rst83.Fields("mar_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("mie_ci1").Value) Then
                DateTimePicker10.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mie_ci1").Value.ToString = "" Then
                DateTimePicker10.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker10.Text = FormatDateTime(CDate(rst83.Fields("mie_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' jue_ci1 to DateTimePicker11. As with every block, a failure here leaves pickers 11
            ' to 56 and all three check boxes unchanged from before the call.
            If IsDBNull(rst83.Fields("jue_ci1").Value) Then
                DateTimePicker11.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("jue_ci1").Value.ToString = "" Then
                DateTimePicker11.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker11.Text = FormatDateTime(CDate(rst83.Fields("jue_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("vie_ci1").Value) Then
                DateTimePicker12.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("vie_ci1").Value.ToString = "" Then
                DateTimePicker12.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker12.Text = FormatDateTime(CDate(rst83.Fields("vie_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("sab_ci1").Value) Then
                DateTimePicker13.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("sab_ci1").Value.ToString = "" Then
                DateTimePicker13.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker13.Text = FormatDateTime(CDate(rst83.Fields("sab_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' dom_ci1 to DateTimePicker14 ends the second set of seven. The first two sets
            ' together cover pickers 1 to 14.
            If IsDBNull(rst83.Fields("dom_ci1").Value) Then
                DateTimePicker14.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("dom_ci1").Value.ToString = "" Then
                DateTimePicker14.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker14.Text = FormatDateTime(CDate(rst83.Fields("dom_ci1").Value.ToString), DateFormat.LongTime)
                End If

            End If

            ' The _ap2 columns fill pickers 15 to 21, again offset by seven and in the same suffix
            ' order. lun_ap2 goes to 15 and dom_ap2 to 21.
            If IsDBNull(rst83.Fields("lun_ap2").Value) Then
                DateTimePicker15.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("lun_ap2").Value.ToString = "" Then
                DateTimePicker15.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' A midnight value stored in lun_ap2 looks the same in picker 15 as a null or
                ' empty one. After loading, the picker cannot tell a real 00:00 apart from a
                ' missing time.
                DateTimePicker15.Text = FormatDateTime(CDate(rst83.Fields("lun_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("mar_ap2").Value) Then
                DateTimePicker16.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mar_ap2").Value.ToString = "" Then
                DateTimePicker16.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker16.Text = FormatDateTime(CDate(rst83.Fields("mar_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' mie_ap2 to DateTimePicker17. The nested If inside the Else covers the empty-string
            ' case.
            If IsDBNull(rst83.Fields("mie_ap2").Value) Then
                DateTimePicker17.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mie_ap2").Value.ToString = "" Then
                DateTimePicker17.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker17.Text = FormatDateTime(CDate(rst83.Fields("mie_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("jue_ap2").Value) Then
                DateTimePicker18.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("jue_ap2").Value.ToString = "" Then
                DateTimePicker18.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker18.Text = FormatDateTime(CDate(rst83.Fields("jue_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("vie_ap2").Value) Then
                DateTimePicker19.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("vie_ap2").Value.ToString = "" Then
                DateTimePicker19.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker19.Text = FormatDateTime(CDate(rst83.Fields("vie_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' sab_ap2 to DateTimePicker20. Each block only writes a picker's Text and touches no
            ' other control.
            If IsDBNull(rst83.Fields("sab_ap2").Value) Then
                DateTimePicker20.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("sab_ap2").Value.ToString = "" Then
                DateTimePicker20.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker20.Text = FormatDateTime(CDate(rst83.Fields("sab_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("dom_ap2").Value) Then
                DateTimePicker21.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("dom_ap2").Value.ToString = "" Then
                DateTimePicker21.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker21.Text = FormatDateTime(CDate(rst83.Fields("dom_ap2").Value.ToString), DateFormat.LongTime)
                End If

            End If


            ' The _ci2 columns fill pickers 22 to 28. Together with the three sets above, this
            ' gives four times per suffix, held in pickers n, n+7, n+14 and n+21 for n from 1 to
            ' 7.
            If IsDBNull(rst83.Fields("lun_ci2").Value) Then
                DateTimePicker22.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("lun_ci2").Value.ToString = "" Then
                DateTimePicker22.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' Worked example for lun_ci2: if the column holds text with a date and the time
                ' 22:00, CDate keeps both parts and FormatDateTime with LongTime gives "22:00:00"
                ' under a 24-hour culture. Only that time text reaches DateTimePicker22.
                DateTimePicker22.Text = FormatDateTime(CDate(rst83.Fields("lun_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("mar_ci2").Value) Then
                DateTimePicker23.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mar_ci2").Value.ToString = "" Then
                DateTimePicker23.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker23.Text = FormatDateTime(CDate(rst83.Fields("mar_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("mie_ci2").Value) Then
                DateTimePicker24.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("mie_ci2").Value.ToString = "" Then
                DateTimePicker24.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker24.Text = FormatDateTime(CDate(rst83.Fields("mie_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' jue_ci2 to DateTimePicker25. Under the n+21 rule, jue is suffix 4, so 4+21 = 25.
            If IsDBNull(rst83.Fields("jue_ci2").Value) Then
                DateTimePicker25.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("jue_ci2").Value.ToString = "" Then
                DateTimePicker25.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker25.Text = FormatDateTime(CDate(rst83.Fields("jue_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("vie_ci2").Value) Then
                DateTimePicker26.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("vie_ci2").Value.ToString = "" Then
                DateTimePicker26.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker26.Text = FormatDateTime(CDate(rst83.Fields("vie_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("sab_ci2").Value) Then
                DateTimePicker27.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("sab_ci2").Value.ToString = "" Then
                DateTimePicker27.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker27.Text = FormatDateTime(CDate(rst83.Fields("sab_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' dom_ci2 to DateTimePicker28 completes the four-per-suffix layout of pickers 1 to 28.
            If IsDBNull(rst83.Fields("dom_ci2").Value) Then
                DateTimePicker28.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("dom_ci2").Value.ToString = "" Then
                DateTimePicker28.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker28.Text = FormatDateTime(CDate(rst83.Fields("dom_ci2").Value.ToString), DateFormat.LongTime)
                End If

            End If

            ' From here each suffix has two columns, ret_ing_ followed by ret_sal_. Pickers 29 to
            ' 42 therefore alternate: odd numbers take ret_ing_ and even numbers take ret_sal_.
            ' lun uses 29 and 30, and dom uses 41 and 42.
            If IsDBNull(rst83.Fields("ret_ing_lun").Value) Then
                DateTimePicker29.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_lun").Value.ToString = "" Then
                DateTimePicker29.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' Worked example: a ret_ing_lun of 13:00 yields "13:00:00" under a 24-hour
                ' culture, and DateTimePicker29 shows that time.
                DateTimePicker29.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_lun").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_sal_lun goes to DateTimePicker30, the even partner of picker 29. The two columns
            ' are read independently, so one can be null while the other holds a time.
            If IsDBNull(rst83.Fields("ret_sal_lun").Value) Then
                DateTimePicker30.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_lun").Value.ToString = "" Then
                DateTimePicker30.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker30.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_lun").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_ing_mar").Value) Then
                DateTimePicker31.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_mar").Value.ToString = "" Then
                DateTimePicker31.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker31.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_mar").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_sal_mar").Value) Then
                DateTimePicker32.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_mar").Value.ToString = "" Then
                DateTimePicker32.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker32.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_mar").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_ing_mie to DateTimePicker33. For suffix k counted from 1 for lun, ret_ing_ uses
            ' picker 27+2k and ret_sal_ uses 28+2k. For mie, k = 3 gives 33 and 34.
            If IsDBNull(rst83.Fields("ret_ing_mie").Value) Then
                DateTimePicker33.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_mie").Value.ToString = "" Then
                DateTimePicker33.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker33.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_mie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_sal_mie").Value) Then
                DateTimePicker34.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_mie").Value.ToString = "" Then
                DateTimePicker34.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker34.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_mie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_ing_jue").Value) Then
                DateTimePicker35.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_jue").Value.ToString = "" Then
                DateTimePicker35.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker35.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_jue").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_sal_jue").Value) Then
                DateTimePicker36.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_jue").Value.ToString = "" Then
                DateTimePicker36.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker36.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_jue").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_ing_vie to DateTimePicker37 (k = 5, 27+10 = 37). Its ret_sal_ partner follows in
            ' picker 38.
            If IsDBNull(rst83.Fields("ret_ing_vie").Value) Then
                DateTimePicker37.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_vie").Value.ToString = "" Then
                DateTimePicker37.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker37.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_vie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_sal_vie").Value) Then
                DateTimePicker38.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_vie").Value.ToString = "" Then
                DateTimePicker38.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker38.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_vie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_ing_sab").Value) Then
                DateTimePicker39.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_sab").Value.ToString = "" Then
                DateTimePicker39.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker39.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_sab").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_sal_sab").Value) Then
                DateTimePicker40.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_sab").Value.ToString = "" Then
                DateTimePicker40.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker40.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_sab").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_ing_dom to DateTimePicker41 (k = 7, 27+14 = 41).
            If IsDBNull(rst83.Fields("ret_ing_dom").Value) Then
                DateTimePicker41.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ing_dom").Value.ToString = "" Then
                DateTimePicker41.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker41.Text = FormatDateTime(CDate(rst83.Fields("ret_ing_dom").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_sal_dom to DateTimePicker42 ends the paired section. Pickers 29 to 42 are now
            ' filled.
            If IsDBNull(rst83.Fields("ret_sal_dom").Value) Then
                DateTimePicker42.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_sal_dom").Value.ToString = "" Then
                DateTimePicker42.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker42.Text = FormatDateTime(CDate(rst83.Fields("ret_sal_dom").Value.ToString), DateFormat.LongTime)
                End If

            End If

            ' The ret_cie_ columns do not follow picker order: lun goes to 48 and mar to 49, then
            ' mie to 47 down through dom to 43. Keep this mapping when editing. Renumbering into a
            ' straight 43 to 49 run would put each time in a different picker from the one it
            ' fills now.
            If IsDBNull(rst83.Fields("ret_cie_lun").Value) Then
                DateTimePicker48.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_lun").Value.ToString = "" Then
                DateTimePicker48.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker48.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_lun").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_cie_mar to DateTimePicker49, the highest picker number in this set. The other
            ' ret_cie_ pickers count downward from here.
            If IsDBNull(rst83.Fields("ret_cie_mar").Value) Then
                DateTimePicker49.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_mar").Value.ToString = "" Then
                DateTimePicker49.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker49.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_mar").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_cie_mie to DateTimePicker47. From this block on, the picker number drops by one
            ' per suffix, reaching 43 at dom.
            If IsDBNull(rst83.Fields("ret_cie_mie").Value) Then
                DateTimePicker47.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_mie").Value.ToString = "" Then
                DateTimePicker47.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker47.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_mie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_cie_jue").Value) Then
                DateTimePicker46.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_jue").Value.ToString = "" Then
                DateTimePicker46.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker46.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_jue").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_cie_vie to DateTimePicker45. The null and empty handling is the same as in the
            ' earlier sets, even though the numbering differs.
            If IsDBNull(rst83.Fields("ret_cie_vie").Value) Then
                DateTimePicker45.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_vie").Value.ToString = "" Then
                DateTimePicker45.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker45.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_vie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_cie_sab").Value) Then
                DateTimePicker44.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_sab").Value.ToString = "" Then
                DateTimePicker44.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker44.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_sab").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_cie_dom to DateTimePicker43, the lowest picker number in the ret_cie_ set.
            If IsDBNull(rst83.Fields("ret_cie_dom").Value) Then
                DateTimePicker43.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_cie_dom").Value.ToString = "" Then
                DateTimePicker43.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' A ret_cie_dom value that CDate rejects stops the load here. The ret_ape_ pickers
                ' and all three check boxes then keep their earlier state.
                DateTimePicker43.Text = FormatDateTime(CDate(rst83.Fields("ret_cie_dom").Value.ToString), DateFormat.LongTime)
                End If

            End If

            ' APERTURA

            If IsDBNull(rst83.Fields("ret_ape_lun").Value) Then
                ' The ret_ape_ columns use the same shape of mapping as ret_cie_, moved up by
                ' seven: lun goes to 55 and mar to 56, then mie to 54 down through dom to 50.
                DateTimePicker55.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_lun").Value.ToString = "" Then
                DateTimePicker55.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker55.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_lun").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_ape_mar to DateTimePicker56, the highest-numbered picker this method sets.
            If IsDBNull(rst83.Fields("ret_ape_mar").Value) Then
                DateTimePicker56.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_mar").Value.ToString = "" Then
                DateTimePicker56.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker56.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_mar").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_ape_mie").Value) Then
                DateTimePicker54.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_mie").Value.ToString = "" Then
                DateTimePicker54.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker54.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_mie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_ape_jue to DateTimePicker53. jue is one step after mie, which goes to 54, so the
            ' number drops by one.
            If IsDBNull(rst83.Fields("ret_ape_jue").Value) Then
                DateTimePicker53.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_jue").Value.ToString = "" Then
                DateTimePicker53.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker53.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_jue").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_ape_vie").Value) Then
                DateTimePicker52.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_vie").Value.ToString = "" Then
                DateTimePicker52.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker52.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_vie").Value.ToString), DateFormat.LongTime)
                End If

            End If
            ' ret_ape_sab to DateTimePicker51, following the same downward run.
            If IsDBNull(rst83.Fields("ret_ape_sab").Value) Then
                DateTimePicker51.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_sab").Value.ToString = "" Then
                DateTimePicker51.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                DateTimePicker51.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_sab").Value.ToString), DateFormat.LongTime)
                End If

            End If
            If IsDBNull(rst83.Fields("ret_ape_dom").Value) Then
                DateTimePicker50.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
            Else
                If rst83.Fields("ret_ape_dom").Value.ToString = "" Then
                DateTimePicker50.Text = FormatDateTime(CDate("00:00:00"), DateFormat.LongTime)
                Else
                ' After this block, all 56 pickers from DateTimePicker1 to DateTimePicker56 hold a
                ' value from this row, each one either a parsed time or midnight.
                DateTimePicker50.Text = FormatDateTime(CDate(rst83.Fields("ret_ape_dom").Value.ToString), DateFormat.LongTime)
                End If

            End If


            ' The flag columns use a different test from the times. A non-null value is assigned
            ' to Checked directly, which relies on implicit conversion to Boolean. A bit True
            ' checks the box, 0 unchecks it, and any other number checks it. A null flag leaves
            ' the box unchecked.
            If IsDBNull(rst83.Fields("activo1").Value) = False Then
                ' A value that cannot convert to Boolean, such as text other than True or False,
                ' throws InvalidCastException. The load then ends here, and CheckBox2 and
                ' CheckBox3 keep their earlier state.
                CheckBox1.Checked = rst83.Fields("activo1").Value
            ElseIf rst83.Fields("activo1").Value.ToString <> "" Then
                CheckBox1.Checked = rst83.Fields("activo1").Value.ToString
            Else : CheckBox1.Checked = False
            End If
            ' activo2 drives CheckBox2 by the same rule as activo1. The two flags are read
            ' independently, so either one can be set on its own.
            If IsDBNull(rst83.Fields("activo2").Value) = False Then
                CheckBox2.Checked = rst83.Fields("activo2").Value
            ElseIf rst83.Fields("activo2").Value.ToString <> "" Then
                CheckBox2.Checked = rst83.Fields("activo2").Value.ToString
            Else : CheckBox2.Checked = False
            End If
            ' ret_cie_activo drives CheckBox3. It is the last read in the method, so it is set
            ' only if all 58 earlier columns loaded without error.
            If IsDBNull(rst83.Fields("ret_cie_activo").Value) = False Then
                CheckBox3.Checked = rst83.Fields("ret_cie_activo").Value
            ElseIf rst83.Fields("ret_cie_activo").Value.ToString <> "" Then
                CheckBox3.Checked = rst83.Fields("ret_cie_activo").Value.ToString
            Else : CheckBox3.Checked = False
            End If

        Catch ex As Exception

            ' Every error ends here and the user is warned that the load stopped partway. The
            ' form may show a mix of new values and values left from before.
            MsgBox(ex.Message)
            ' In VB a caught exception also fills the Err object. Clearing it means code that
            ' checks Err.Number after this call does not see this failure. The exception is not
            ' rethrown, so the caller cannot tell that the load stopped early.
            Err.Clear()

        End Try

    End Sub

End Class
