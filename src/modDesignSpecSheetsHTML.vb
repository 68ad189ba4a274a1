Imports PLUSLib
Imports CADEngCameoNET

''' <summary>
''' Every sub here only appends &lt;tr&gt; rows to the string it is given. The caller must have
''' opened the &lt;table&gt; and must close it afterwards. None of the lengths are passed in.
''' They are read from udtStyle, udtStyleText, udtGlobal and the gd values at call time, so
''' those must already hold the current pattern's figures before any of these subs runs.
''' </summary>
Module modDesignSpecSheetsHTML

    ''' <summary>
    ''' Appends to sBodyText ByRef, so the caller's own variable grows. One spacer row is always
    ''' added. The heading and measurement rows appear only when StyleName is the literal "Bra
    ''' Sloper"; any other name leaves just the spacer.
    ''' </summary>
    Friend Sub SloperSpecSheetHTML(ByRef sBodyText As String)

        ' The spacer cell holds &nbsp; so that it keeps one line of height; a cell with no
        ' content can collapse to nothing in HTML rendering.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        ' A row with one cell is valid inside a table whose heading spans four columns. The
        ' browser leaves the remaining cells of the row empty, so this spacer renders as a single
        ' blank line across the table's width. Every spacer in this module is built the same way,
        ' so they all render as one line of the current font's height.
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        ' The With block only shortens the .StyleName read in the Select. The heading line below
        ' names udtStyle.StyleName in full, which is the same field, so the Case test and the
        ' printed title always come from one value within a call. Nothing in this sub changes
        ' udtStyle, so the value cannot shift between the test and the heading.
        With udtStyle
            ' The match is an exact string test. Under Visual Basic's default Option Compare
            ' Binary it is case-sensitive and counts every space, so "bra sloper" or a name with a
            ' trailing blank falls through. There is no Case Else, so such a name leaves only the
            ' opening spacer in the output and sets neither gdTopElastic nor gdBottomElastic.
            Select Case .StyleName

                Case "Bra Sloper"
                    ' Each row is built by appending an opening tr, its cells, then a closing tr.
                    ' The order of these appends is the order the rows appear on the sheet, so
                    ' moving a block of lines moves its row. Any block moved must keep its own tr
                    ' pair, or the rows around it merge.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    ' colspan 4 lets the heading span four columns. The data rows each carry
                    ' two cells, a label and a value. StyleName is inserted as stored.
                    sBodyText = (sBodyText & "<td" & " " & "class=" & """text1""" & " " & "style=" & """text-align:center""" & " " & "width=" & """" & "560" & """" & " colspan=" & """4""" & ">" & "<strong>" & udtStyle.StyleName & " Specifications</strong>" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' This spacer separates the heading from the first measurement row. It sits
                    ' inside the matched case, so an unmatched name gets neither the heading nor
                    ' this gap. A Bra Sloper sheet therefore shows blank, heading, blank, then the
                    ' three measurement rows and a closing blank.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' Each measurement row puts the label in a textLabel cell and the number in a
                    ' textData cell. That pair of classes lets the page's style sheet format
                    ' labels and values differently. Every measurement row in this module follows
                    ' the same two-cell shape, so a new row should copy it to line up with the
                    ' rest.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    ' The label line ends with two vbCrLf. Line breaks between tags in HTML source
                    ' collapse to whitespace when the page is rendered, so the doubling changes
                    ' only how the generated source text is laid out. It does not change the
                    ' spacing the reader sees on the sheet.
                    sBodyText = (sBodyText & "<div><strong>Bra Neckline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    ' The value cell opens here and is closed after the number is appended.
                    ' gdNecklineElastic is read from shared state at this moment, so it must
                    ' already hold the current pattern's neckline when the sub is called. A value
                    ' left over from an earlier pattern would be printed without any warning.
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' The neckline here is rounded to a fixed 3 places, not to RoundUnits, so
                    ' this row can carry a different number of decimals than the band rows
                    ' below it. For example, 10.12345 with dUnits 1 shows as 10.123 even when
                    ' RoundUnits is 2.
                    sBodyText = (sBodyText & "<div>" & Math.Round((gdNecklineElastic * udtGlobal.dUnits), 3))
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    ' gdTopElastic is not a local. This assignment leaves the rounded sum
                    ' behind for any code that reads the value after the sheet is built, and
                    ' the next branch that assigns it replaces it. For example, 6.5 + 7.25 =
                    ' 13.75.
                    gdTopElastic = Math.Round((gdFLTopBand + gdBRTopBand) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    ' This row prints gdTopElastic as assigned on the line just above. If that
                    ' assignment were moved below the row, the sheet would show whatever an
                    ' earlier call or another branch last left in gdTopElastic, not the current
                    ' top band. For example, a Seamless Bra value could then appear on a Bra
                    ' Sloper sheet.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' Joining a Double to a String with & formats it in the current culture.
                    ' Under a culture that uses a decimal comma, 13.75 prints as 13,75, so the
                    ' sheet follows the user's regional settings, not a fixed format.
                    sBodyText = (sBodyText & "<div>" & gdTopElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)



                    ' The five band pieces are added first and rounded once, so rounding error
                    ' does not build up piece by piece. For example, with RoundUnits 2: 1.111
                    ' + 2.222 + 3.333 + 1.004 + 2.001 = 9.671, which becomes 9.67. Like
                    ' gdTopElastic, the result stays in a value other code can read.
                    gdBottomElastic = Math.Round((gdFRBottomBand + gdFLBottomBand + gdBRBottomBand + gdBMidBottomBand + gdBLBottomBand) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    ' gdBottomElastic is assigned before this row, so the shared value keeps the
                    ' undoubled sum after the sub returns, while the sheet shows twice that sum.
                    ' Code that reads gdBottomElastic later sees 9.67 from the example above, not
                    ' the 19.34 printed in this row.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' The figure shown is twice the rounded sum. Multiplying a Double by 2 is
                    ' exact in binary, so the doubled value never gains decimal places that
                    ' RoundUnits removed. For example, 9.67 becomes 19.34.
                    sBodyText = (sBodyText & "<div>" & (gdBottomElastic * 2) & "</div>" & vbCrLf & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    ' This closing spacer ends the sloper section, so a section appended after
                    ' this call starts one blank row lower. Only the matched case writes it. An
                    ' unmatched name has just the opening spacer, and a following section's own
                    ' opening spacer then supplies the only gap.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

            End Select
        End With

    End Sub

    ''' <summary>
    ''' This sub has no branches. It always writes a spacer, a heading, another spacer and four
    ''' stretch rows, whatever the style. The stretch values are written as stored in
    ''' udtStyleText, with no rounding and no dUnits conversion.
    ''' </summary>
    Friend Sub FoundationStretchSpecsHTML(ByRef sBodyText As String)

        ' The opening spacer separates this section from whatever rows the caller appended before.
        ' It is written on every call, and nothing records that the section has been written, so
        ' calling the sub twice adds two complete stretch sections, one after the other.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        ' The heading row uses the same text1 class, centred text, 560 width and four-column span
        ' as the spec sheet headings, so the two kinds of section look alike. Only the trailing
        ' words differ: this one reads Stretch Settings where the others read Specifications.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        ' StyleName goes into the heading unchanged, so the title shows the name exactly as
        ' stored.
        sBodyText = (sBodyText & "<td" & " " & "class=" & """text1""" & " " & "style=" & """text-align:center""" & " " & "width=" & """560" & """" & " " & "colspan=" & """4"">" & "<strong>" & udtStyle.StyleName & " Stretch Settings" & "</strong>" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        ' This second spacer sits between the heading and the four stretch rows. No spacer follows
        ' the last stretch row, so a section appended next begins with its own opening spacer, or
        ' directly under the band row if it has none.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)


        ' The labels are fixed text and only the value cells vary. The section therefore always
        ' has exactly four stretch rows, even when every BraStretch field is blank. The same four
        ' labels appear whatever the style, so a style with no stretch data still shows the labels
        ' with empty values.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
        sBodyText = (sBodyText & "<div><strong>Upper Cup Stretch:</strong></div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
        ' BraStretch0 to BraStretch3 map in order to upper cup, lower cup, back and band.
        ' Reordering the rows means keeping each label with its own index.
        sBodyText = (sBodyText & "<div>" & udtStyleText.BraStretch0 & "</div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
        sBodyText = (sBodyText & "<div><strong>Lower Cup Stretch:</strong></div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
        ' The & operator turns the field into text as part of the concatenation. If BraStretch1 is
        ' a String that was never assigned, & treats Nothing as an empty string, so the value cell
        ' is left blank and the call still completes. Any other field type is printed with its own
        ' default text form.
        sBodyText = (sBodyText & "<div>" & udtStyleText.BraStretch1 & "</div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
        sBodyText = (sBodyText & "<div><strong>Bra Back Stretch:</strong></div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
        ' The back stretch row reads index 2. The label text and the field suffix are kept in step
        ' only by these lines. A row copied to add another stretch value must change both the
        ' label and the index, or two rows will show the same stored figure.
        sBodyText = (sBodyText & "<div>" & udtStyleText.BraStretch2 & "</div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
        sBodyText = (sBodyText & "<div><strong>Bra Band Stretch:</strong></div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
        ' The band stretch row is the last one written. The sub returns right after its closing
        ' tr, leaving the table open for the caller. Because nothing follows, a section appended
        ' next sits directly beneath this row.
        sBodyText = (sBodyText & "<div>" & udtStyleText.BraStretch3 & "</div>" & vbCrLf)
        sBodyText = (sBodyText & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

    End Sub

    ''' <summary>
    ''' One spacer row is always written. The heading and length rows appear only for the
    ''' literals "Sports Top" and "Leotard". Every length is multiplied by dUnits and then
    ''' rounded to RoundUnits digits, so the unit conversion happens before rounding.
    ''' </summary>
    Friend Sub ActivewearSpecSheetHTML(ByRef sBodyText As String)

        ' This spacer is written before the style test, so every call adds at least one blank row,
        ' even when StyleName is neither Sports Top nor Leotard. A caller that checks whether any
        ' rows were added will always find this one.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)


        ' With udtStyle supplies the record for .StyleName. There is no Case Else, so any other
        ' style name leaves the sub after the spacer with nothing more appended. No shared value
        ' is written in this sub, so it only reads the gd lengths and changes nothing else.
        With udtStyle
            Select Case .StyleName

                ' Sports Top lists front and back neckline, armhole and waistline lengths,
                ' with no leg openings.
                Case "Sports Top"
                    ' The heading is written inside each case rather than before the Select, so an
                    ' unmatched style gets no title here. The foundation and swimwear subs write
                    ' their heading before any test, so they always show a title.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td" & " " & "class=" & """text1""" & " " & "style=" & """text-align:center""" & " " & "width=" & """" & "560" & """" & " colspan=" & """4""" & ">" & "<strong>" & udtStyle.StyleName & " Specifications</strong>" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' This spacer divides the heading from the six Sports Top length rows. The
                    ' Leotard case writes its own copy, so the two styles keep the same layout
                    ' even though they share no lines of code.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' The Sports Top rows come in front and back pairs: neckline, armhole,
                    ' waistline. Each pair reads the F and B variants of one measurement, so six
                    ' values are printed. Nothing here adds or doubles them, so every cell shows a
                    ' single stored length converted by dUnits.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' Math.Round(Double, Integer) rounds midpoints to even, so with 2 digits
                    ' 2.125 shows as 2.12 rather than 2.13. RoundUnits must lie between 0 and
                    ' 15, or Math.Round throws ArgumentOutOfRangeException. The length is
                    ' converted by dUnits before rounding: 7.3 * 2.54 = 18.542, which shows as
                    ' 18.54 with 2 digits.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' When the rounded Double is joined to the string, trailing zeros are dropped,
                    ' so 6.20 prints as 6.2. With RoundUnits 2, one row can show 6.2 and the next
                    ' 6.25, and rows in one table may not line up by decimal place.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' The armhole lengths come from gdFArmLength and gdBArmLength exactly as they
                    ' stand when the sub runs. Nothing here checks their range, so a negative
                    ' stored length prints as a negative number. For example, -1.5 with dUnits 1
                    ' shows as -1.5.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' The conversion multiplies by dUnits before rounding. If dUnits is 0, every
                    ' converted row on the sheet prints 0. The stretch section is the one part of
                    ' this module that does not use dUnits, so it would be unaffected.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' Here the back armhole row is always written. On the swimwear sheet, the
                    ' Maillot, Bikini and Tankini Halter branches write a front armhole only, so
                    ' the same pattern values give a shorter list there.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' Sports Top ends with the waistline pair and writes no closing spacer. A
                    ' section appended next must provide its own gap, as the other subs here do
                    ' with their opening spacer.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' Example: a front waist of 14.2 with dUnits 2.54 is 36.068. With RoundUnits 2
                    ' it shows as 36.07; with RoundUnits 0 it shows as 36.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                ' Leotard lists the same neckline and armhole rows as Sports Top, but leg
                ' openings take the place of the waistlines.
                Case "Leotard"
                    ' The Leotard heading uses the same markup as the Sports Top heading; only the
                    ' StyleName text differs. Each case keeps its own copy of this line, so
                    ' changing the heading style means editing both copies.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td" & " " & "class=" & """text1""" & " " & "style=" & """text-align:center""" & " " & "width=" & """" & "560" & """" & " colspan=" & """4""" & ">" & "<strong>" & udtStyle.StyleName & " Specifications</strong>" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' The Leotard rows are built line for line like the Sports Top rows, except
                    ' that their neckline and armhole label lines end with one vbCrLf instead of
                    ' two. That difference changes only the spacing of the generated source.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    ' The leg openings are the last two Leotard rows, and no spacer follows them.
                    ' Example: gdFLegLength 20.5 with dUnits 2.54 is 52.07. It shows as 52.07 with
                    ' RoundUnits 2 and as 52 with RoundUnits 0.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)


            End Select
        End With

    End Sub

    ''' <summary>
    ''' Unlike the sloper and activewear subs, the heading and its spacers are written before
    ''' the Select. A StyleName that matches no case still gets a titled section. The LStyle
    ''' block after the Select then adds panty rows for any style, matched or not.
    ''' </summary>
    Friend Sub FoundationSpecSheetHTML(ByRef sBodyText As String)

        ' Three rows are written here on every call: spacer, heading, spacer. When this sheet
        ' follows another section, the first of these gives the blank row between the two. When no
        ' case matches and LStyle is zero or less, these three rows are the whole section.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td" & " " & "class=" & """text1""" & " " & "style=" & """text-align:center""" & " " & "width=" & """" & "560" & """" & " colspan=" & """4""" & ">" & "<strong>" & udtStyle.StyleName & " Specifications</strong>" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        ' With udtStyle makes .StyleName read the style record. The Body Shaper branch opens its
        ' own With udtStyleText. After that inner End With, a leading dot would once more refer to
        ' udtStyle until the outer End With.
        With udtStyle
            Select Case .StyleName

                ' Underwire Bra writes neckline, top band and bottom band rows, then a spacer.
                ' Both band figures pass through the shared gdTopElastic and gdBottomElastic
                ' before they are printed, so those values change as a side effect of building the
                ' sheet.
                Case "Underwire Bra"
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Neckline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' Here the neckline is rounded to RoundUnits, while the sloper sheet rounds
                    ' the same gdNecklineElastic to 3 places. With RoundUnits 1, 10.123 shows as
                    ' 10.1 here but 10.123 on the sloper sheet.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdNecklineElastic * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    ' The top band sum is rounded to a fixed 3 places while the neckline row
                    ' above uses RoundUnits, so the two rows can show different precision.
                    gdTopElastic = Math.Round((gdFLTopBand + gdBRTopBand) * udtGlobal.dUnits, 3)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' This prints the value assigned just above. With top pieces 6.5 and 7.25 and
                    ' dUnits 1, the row shows 13.75 whatever RoundUnits is, since 3 places already
                    ' hold every digit of that sum.
                    sBodyText = (sBodyText & "<div>" & gdTopElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)


                    ' The bottom sum is computed once, before the LowerBraBand test, and both
                    ' outcomes print this same value.
                    gdBottomElastic = Math.Round((gdFRBottomBand + gdFLBottomBand + gdBRBottomBand + gdBMidBottomBand + gdBLBottomBand) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    ' LowerBraBand is compared with 1 only. Any other value, including 0 and
                    ' negative numbers, takes the Else path. Both paths print gdBottomElastic
                    ' exactly as it was computed above.
                    If udtStyle.LowerBraBand = 1 Then
                        sBodyText = (sBodyText & "<tr>" & vbCrLf)
                        sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                        sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                        sBodyText = (sBodyText & "</td>" & vbCrLf)
                        sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                        sBodyText = (sBodyText & "<div>" & gdBottomElastic & "</div>" & vbCrLf)
                        sBodyText = (sBodyText & "</td>" & vbCrLf)
                        sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    Else
                        sBodyText = (sBodyText & "<tr>" & vbCrLf)
                        sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                        sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                        sBodyText = (sBodyText & "</td>" & vbCrLf)
                        sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                        sBodyText = (sBodyText & "<div>" & gdBottomElastic & "</div>" & vbCrLf)
                        sBodyText = (sBodyText & "</td>" & vbCrLf)
                        sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    End If
                    ' This spacer ends the Underwire Bra rows. When LStyle is above zero, the
                    ' panty block then adds its own opening spacer, so two blank rows separate the
                    ' bra rows from the panty rows.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)


                ' Unwired writes the same three rows as Underwire Bra. Here both the top and
                ' the bottom sums are rounded to a fixed 3 places, not to RoundUnits. No
                ' trailing spacer row follows.
                Case "Unwired"
                    ' The Unwired neckline row uses the same formula as the Underwire Bra row,
                    ' converted by dUnits and rounded to RoundUnits. Only the two band rows differ
                    ' in how they are rounded.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Neckline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdNecklineElastic * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    ' Example: top pieces 6.1231 and 7.0002 add up to 13.1233, which rounds to
                    ' 13.123 whatever RoundUnits is set to. The result replaces any earlier value
                    ' in gdTopElastic.
                    gdTopElastic = Math.Round((gdFLTopBand + gdBRTopBand), 3)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & gdTopElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)


                    ' Rounded to 3 places whatever RoundUnits is set to. For example, 9.67149
                    ' shows as 9.671.
                    gdBottomElastic = Math.Round((gdFRBottomBand + gdFLBottomBand + gdBRBottomBand + gdBMidBottomBand + gdBLBottomBand), 3)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & gdBottomElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                ' Full Coverage uses three top band pieces, adding gdBLTopBand to the two that
                ' the other bras use. Example: 6.5 + 7.25 + 5.0 = 18.75.
                Case "Full Coverage"
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Neckline Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                    ' Neckline example: 12.0 with dUnits 2.54 gives 30.48. That shows as 30.48
                    ' with RoundUnits 2 and as 30.5 with RoundUnits 1.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdNecklineElastic * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    ' This top band is rounded to RoundUnits, while Underwire Bra and Unwired
                    ' round theirs to a fixed 3 places. With RoundUnits 1, the 18.75 from the
                    ' example above is a midpoint and rounds to even as 18.8.
                    gdTopElastic = Math.Round((gdFLTopBand + gdBRTopBand + gdBLTopBand), udtGlobal.RoundUnits)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & gdTopElastic)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    ' The bottom band here sums four pieces and leaves out gdBMidBottomBand,
                    ' so its total differs from the five-piece total used by the other bra
                    ' styles.
                    gdBottomElastic = Math.Round((gdFRBottomBand + gdFLBottomBand + gdBRBottomBand + gdBLBottomBand), udtGlobal.RoundUnits)
                    ' Four-piece example: 2.0 + 2.5 + 3.0 + 2.5 = 10.0. It prints as 10, because a
                    ' whole-number Double is turned into text with no decimal part.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & gdBottomElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                ' Seamless Bra builds its bands from the neck and waist lengths rather than
                ' from the band pieces. Both results stay in gdTopElastic and gdBottomElastic
                ' after the sub returns.
                Case "Seamless Bra"
                    ' The Seamless Bra top band adds the front and back necklines, then converts
                    ' and rounds the sum. For example, 6.0 + 7.5 with dUnits 2.54 gives 34.29.
                    ' This case writes no separate neckline row.
                    gdTopElastic = Math.Round((gdFNeckLength + gdBNeckLength) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & gdTopElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                    ' The bottom band is the front waist plus the back waist, converted and then
                    ' rounded. For example, 14.0 + 15.0 with dUnits 1 gives 29. This value
                    ' replaces whatever gdBottomElastic held before.
                    gdBottomElastic = Math.Round((gdFWaistLength + gdBWaistLength) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div>" & gdBottomElastic & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                ' Decollete writes a label-only row followed by a spacer. It prints no measurement
                ' and leaves gdTopElastic and gdBottomElastic as they were, so they keep any value
                ' from an earlier call.
                Case "Decollete"
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Purchased String or Bias Binding")
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                ' Pasties writes a single Bra Circumference row taken from gdFNeckLength. Any
                ' panty rows come only from the LStyle block below.
                Case "Pasties"
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Bra Circumference:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' Example: gdFNeckLength 30.0 with dUnits 2.54 gives 76.2 as the
                    ' circumference. The same gdFNeckLength appears as Front Neckline Length for
                    ' other styles, so it is read under a different label here.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                ' Body Shaper branches again on udtStyleText.Styleline, which is matched
                ' against the literals "Straight" and "Vee Front". Any other Styleline adds no
                ' rows here, though the LStyle block below still runs.
                Case "Body Shaper"
                    ' Within this With, a leading dot refers to udtStyleText. The enclosing
                    ' With udtStyle is hidden until End With.
                    With udtStyleText
                        Select Case .Styleline
                            ' Straight writes five rows in order: front neckline, back neckline,
                            ' shelf lower band, then the two leg openings. None of these rows sets
                            ' gdTopElastic or gdBottomElastic.
                            Case "Straight"

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                ' Both necklines are printed undoubled here, unlike most swimwear
                                ' necklines, which are multiplied by 2 first. With dUnits 1, a
                                ' stored 7.3 shows as 7.3 here, not 14.6.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                ' The shelf band reads the front waist length undoubled.
                                sBodyText = (sBodyText & "<div><strong>Bra Shelf Lower Band:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                'BRIEF
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                ' If LStyle is also above zero, the two leg openings printed here
                                ' appear again in the panty block below, because both read
                                ' gdFLegLength and gdBLegLength. A Body Shaper can therefore list
                                ' each leg opening twice.
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                            ' Vee Front writes the same rows and values as Straight. The two
                            ' Styleline values differ only in the pattern, not on this sheet.
                            Case "Vee Front"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bra Shelf Lower Band:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)

                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                        End Select
                    End With

            End Select

            ' Any LStyle above zero adds the panty rows. Zero or a negative value skips them.
            ' This test sits outside the Select but inside With udtStyle, so it runs for every
            ' StyleName, including Pasties and names no case matched.
            If udtStyle.LStyle > 0 Then
                ' The panty block opens with its own spacer. This keeps it apart from the bra rows
                ' before it, or from the heading's spacer when no bra rows were written, for
                ' example for an unmatched StyleName.
                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "</tr>" & vbCrLf)


                ' The four panty rows are front waistline, back waistline, front leg opening and
                ' back leg opening. Unlike the swimwear panty rows, the waistlines here are not
                ' doubled. Example: 14.0 with dUnits 1 prints 14 here but 28 on the swimwear
                ' sheet.
                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                sBodyText = (sBodyText & "<div><strong>Panties Front Waistline:</strong></div>" & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                ' This row reads gdFWaistLength, the same value that Body Shaper prints as Bra
                ' Shelf Lower Band, so both labels can show the same figure on one sheet.
                sBodyText = (sBodyText & "<div>" & Math.Round(gdFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                sBodyText = (sBodyText & "<div><strong>Panties Back Waistline:</strong></div>" & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                ' When LStyle is above zero, this back leg row is the last one on the foundation
                ' sheet. No closing spacer follows, so the caller's next rows or closing tag come
                ' straight after it.
                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                sBodyText = (sBodyText & "</td>" & vbCrLf)
                sBodyText = (sBodyText & "</tr>" & vbCrLf)

            End If

        End With

    End Sub

    ''' <summary>
    ''' The heading is always written. Rows are then chosen first by udtStyleText.Silhouette and
    ''' then by udtStyle.StyleName, so one StyleName such as "Halter" gives different rows under
    ''' Maillot, Bikini and Tankini. A Silhouette other than the three literals below gives the
    ''' heading alone, and the panty block at the end is skipped too.
    ''' </summary>
    Friend Sub SwimwearSpecSheetHTML(ByRef sBodyText As String)

        'SWIMWEAR STYLES

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        ' These first three rows are shared by every silhouette. The heading text comes from
        ' StyleName, not from Silhouette, so a Bikini Tank and a Maillot Tank get the same title
        ' and differ only in the rows below it.
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)


        ' If an exception is thrown during a later append, for example by Math.Round with
        ' RoundUnits out of range, the rows already appended stay in the caller's variable. When a
        ' plain variable is passed, each line writes straight through the ByRef parameter.
        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td" & " " & "class=" & """text1""" & " " & "style=" & """text-align:center""" & " " & "width=" & """" & "560" & """" & " colspan=" & """4""" & ">" & "<strong>" & udtStyle.StyleName & " Specifications</strong>" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)

        sBodyText = (sBodyText & "<tr>" & vbCrLf)
        sBodyText = (sBodyText & "<td>" & "&nbsp;" & "</td>" & vbCrLf)
        sBodyText = (sBodyText & "</tr>" & vbCrLf)


        ' The outer With targets udtStyleText, so .Silhouette is read from it. Inside each
        ' inner With udtStyle, a leading dot binds to udtStyle instead, which is why
        ' .StyleName below is the style's name and not a text field. Moving a dotted member
        ' across these With lines changes which record it reads.
        With udtStyleText
            ' Silhouette is matched as an exact string, like StyleName. Under the default Option
            ' Compare Binary, "maillot" in lower case matches no case, and only the three opening
            ' rows are written.
            Select Case .Silhouette
                ' Within Maillot, each style decides on its own whether to double its necklines
                ' and whether to test ULength. The branches below differ mainly in which rows they
                ' include, and every one ends with the two leg openings.
                Case "Maillot"
                    ' Opening With udtStyle here hides the outer With udtStyleText, so .StyleName
                    ' reads the style record. The outer binding comes back at this End With,
                    ' before the next Silhouette case is tested.
                    With udtStyle
                        Select Case .StyleName
                            ' A comma-separated Case matches either literal, so Tank and
                            ' Spaghetti Strap share one set of rows.
                            Case "Tank", "Spaghetti Strap"
                                ' Tank and Spaghetti Strap write the necklines, both armholes, the
                                ' optional top waistlines and then the leg openings, in that
                                ' order. That gives six or eight rows, depending on ULength.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' The stored neckline is doubled before the unit conversion.
                                ' Example: 5.5 * 2 * 2.54 = 27.94.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Back neckline example: 4.25 * 2 with dUnits 1 gives 8.5. The
                                ' doubling happens before rounding, so a stored 4.125 with
                                ' RoundUnits 2 gives 8.25, not twice the rounded 4.12.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Armholes are converted but never doubled anywhere on this sheet.
                                ' For example, gdFArmLength 8.0 with dUnits 2.54 shows as 20.32.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                ' The two top waistline rows appear only when ULength is above
                                ' zero. At zero or below they are left out, and the leg
                                ' opening rows still follow.
                                If udtStyle.ULength > 0 Then
                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    ' The waistline is doubled like the neckline. Example: 6.2
                                    ' * 2 * 1 = 12.4.
                                    sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    ' Back waistline example: 7.0 * 2 * 2.54 = 35.56. With
                                    ' RoundUnits 1 that shows as 35.6.
                                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                End If
                                ' The leg rows are written whether or not the ULength rows were. A
                                ' Tank with ULength 0 therefore goes straight from the back
                                ' armhole row to the front leg opening.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Maillot Bandeau has no armhole rows. Its necklines are
                            ' doubled, and its waistlines depend on ULength as for Tank.
                            Case "Bandeau"
                                ' Bandeau writes two doubled neckline rows, the two waistline rows
                                ' only when ULength is above zero, then two leg rows. That makes
                                ' four or six rows in all.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                ' Any ULength above zero brings in the waistline rows. Its size
                                ' does not change them, because the printed figures come from the
                                ' waist lengths, not from ULength.
                                If udtStyle.ULength > 0 Then
                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                                End If
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Maillot Halter lists the front armhole only, with no back
                            ' armhole row. Its necklines are doubled.
                            Case "Halter"
                                ' Halter writes the doubled necklines, one front armhole, the
                                ' optional waistlines and the leg openings. That makes five or
                                ' seven rows.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)


                                ' Halter follows the same ULength rule as Tank. At zero or below,
                                ' the Halter section is five rows long.
                                If udtStyle.ULength > 0 Then
                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                                End If
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' Plunge doubles nothing and has no waistline rows, whatever
                            ' ULength holds.
                            Case "Plunge"
                                ' Plunge writes six rows: the undoubled necklines, both armholes
                                ' and both leg openings. Example: gdFNeckLength 9.0 with dUnits 1
                                ' shows 9 here but 18 for a Maillot Tank.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Maillot Inset Bra Top has a doubled back neckline, no front
                            ' neckline, no armholes and no waistline rows.
                            Case "Inset Bra Top"
                                ' Inset Bra Top writes three rows: the doubled back neckline and
                                ' the two leg openings. Example: 3.5 * 2 * 2.54 = 17.78.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                            ' For One Shoulder and Ballerina the necklines are not doubled,
                            ' while the waistlines shown when ULength is above zero are
                            ' doubled.
                            Case "One Shoulder", "Ballerina"
                                ' One Shoulder and Ballerina write the undoubled necklines, both
                                ' armholes, the optional doubled waistlines and the leg rows. That
                                ' makes six or eight rows.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                If udtStyle.ULength > 0 Then
                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
                                End If
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                            ' Cut Out doubles its necklines. Its cutout rows reuse the waist
                            ' lengths undoubled.
                            Case "Cut Out"
                                ' Cut Out writes eight rows: the doubled necklines, both armholes,
                                ' the leg openings, then the two cutout rows. It has no ULength
                                ' test, so the count never changes.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                ' The cutout rows are written after the leg openings. They read
                                ' the same waist values that Tank doubles, so a stored 5.5 with
                                ' dUnits 1 shows as 5.5 here, where a Tank top waistline would
                                ' show 11.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Upper Cutout Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Upper Cutout Length reads gdFWaistLength, and Lower Cutout
                                ' Length reads gdBWaistLength, each converted by dUnits
                                ' without doubling.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Lower Cutout Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                        End Select
                    End With

                ' Bikini tops have no ULength test, so the waistline rows are always written
                ' for Tank, Halter and One Shoulder. Panty rows come from the Silhouette test
                ' after the Select.
                Case "Bikini"
                    ' This With udtStyle is separate from the Maillot one, and .StyleName is read
                    ' again from the style record. Several names match in both places but produce
                    ' different rows.
                    With udtStyle
                        Select Case .StyleName
                            Case "Tank", "Spaghetti Strap"
                                ' The Bikini Tank writes the same first four rows as the Maillot
                                ' Tank, then always adds a waistline pair. Here the pair is
                                ' labelled Front and Back Waistline Length rather than Top Front
                                ' and Top Back.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Example: gdFWaistLength 6.0 with dUnits 2.54 gives 30.48. With
                                ' RoundUnits 1 it shows as 30.5.
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Bikini Halter has a front armhole only, with no back armhole
                            ' row. Its necklines and waistlines are doubled.
                            Case "Halter"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' The back waist is written as (gdBWaistLength * 2) here. That is
                                ' the same product as gdBWaistLength * 2 in other rows; the
                                ' parentheses do not change the result.
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdBWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' For the Bikini One Shoulder and Ballerina, the necklines are not
                            ' doubled but the waistlines are.
                            Case "One Shoulder", "Ballerina"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Example: 9.0 with dUnits 1 prints 9 here, while the same stored
                                ' neckline prints 18 for the Bikini Tank.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Waistline Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdBWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' String writes one label-only row and no measurements. With LStyle 1
                            ' to 6, the panty rows still follow it.
                            Case "String"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Use Bias Binding or Purchased Strings")
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' Gathered Band prints the single back-left band pieces instead of
                            ' sums. Example: gdBLTopBand 4.0 with dUnits 2.54 gives 10.16.
                            Case "Gathered Band"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLTopBand * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' The bottom band is the single gdBLBottomBand piece converted by
                                ' dUnits. For example, 3.0 with dUnits 2.54 gives 7.62.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBLBottomBand * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' Horizontal Bra writes two rows: a front top band built from three
                            ' lengths, and a bottom band built from three band pieces.
                            Case "Horizontal Bra"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Top Band:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Example: 4.0 + 3.5 + 5.0 = 12.5; times dUnits 2 gives 25 after
                                ' rounding. The armhole length is part of this sum and gets no row
                                ' of its own.
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFNeckLength + gdFArmLength + gdBNeckLength) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bottom Band:</strong></div>" & vbCrLf & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' The three bottom band pieces are summed and rounded to a
                                ' fixed 3 places. Example: 3.1 + 3.1 + 4.2 = 10.4.
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFRBottomBand + gdFLBottomBand + gdBRBottomBand) * udtGlobal.dUnits, 3) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' Seamless leaves its band totals in gdTopElastic and
                            ' gdBottomElastic, which the foundation Seamless Bra branch also
                            ' writes.
                            Case "Seamless"
                                ' Unlike the foundation Seamless Bra, each neckline is doubled
                                ' before the two are added. For example, 5.0 * 2 + 6.0 * 2 = 22
                                ' with dUnits 1.
                                gdTopElastic = Math.Round((gdFNeckLength * 2 + gdBNeckLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bra Top Band Length:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)


                                ' gsPieceName is a single string slot. It takes the top value
                                ' as text here, and the assignment in the bottom band rows
                                ' replaces it, so after this branch it holds the bottom
                                ' figure. ToString formats with the current culture, so the
                                ' decimal separator follows regional settings.
                                gsPieceName = gdTopElastic.ToString
                                sBodyText = (sBodyText & "<div>" & gdTopElastic & "</div>" & vbCrLf)


                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                                ' The bottom band here is not doubled. For example, 14.0 + 15.0
                                ' with dUnits 1 gives 29, the same formula the foundation Seamless
                                ' Bra uses.
                                gdBottomElastic = Math.Round((gdFWaistLength + gdBWaistLength) * udtGlobal.dUnits, udtGlobal.RoundUnits)
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bra Bottom Band Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)

                                ' This overwrites the top band text stored above. Only the
                                ' last value written survives in gsPieceName.
                                gsPieceName = gdBottomElastic.ToString
                                sBodyText = (sBodyText & "<div>" & gdBottomElastic & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                        End Select
                    End With

                ' Tankini tops have no ULength test, and no leg rows are written in these
                ' branches. Leg and panty rows come only from the LStyle block after the
                ' Select.
                Case "Tankini"
                    ' Tankini opens its own With udtStyle. The names it matches overlap with
                    ' Maillot and Bikini but produce different rows; for example, no Tankini
                    ' branch writes leg openings.
                    With udtStyle
                        Select Case .StyleName
                            ' For Tank, the top waistlines double gdFWaistLength and
                            ' gdBWaistLength, the same values the panty rows print later.
                            Case "Tank", "Spaghetti Strap"
                                ' The Tankini Tank writes six rows: the doubled necklines, both
                                ' armholes and the doubled top waistlines. Example: gdFNeckLength
                                ' 4.0 with dUnits 1 shows as 8.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Tankini Bandeau takes its top waistlines from
                            ' gdUFWaistLength and gdUBWaistLength undoubled, while Tank and
                            ' Halter double the shared waist values.
                            Case "Bandeau"
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' The Bandeau necklines are doubled like Tank's. This branch has
                                ' no armhole rows and ends with the shelf band row.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' gdUFWaistLength is only converted by dUnits and rounded.
                                ' Example: 12.4 * 1 = 12.4.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdUFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' The back top waistline uses gdUBWaistLength. Only the Tankini
                                ' branches read the UF and UB values, so they must be set for the
                                ' current pattern before a Tankini sheet is built.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdUBWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Bra Shelf Lower Band:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                ' Bra Shelf Lower Band prints gdFBottomBand converted by dUnits
                                ' and rounded to a fixed 3 places.
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFBottomBand * udtGlobal.dUnits, 3) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Tankini Halter has a front armhole only and doubled top
                            ' waistlines.
                            Case "Halter"
                                ' The Tankini Halter writes five rows: the doubled necklines, the
                                ' front armhole and the doubled top waistlines.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round((gdFWaistLength * 2) * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' The Tankini Inset Bra Top shows only a doubled back neckline and
                            ' the undoubled UF and UB waistlines.
                            Case "Inset Bra Top"
                                ' Inset Bra Top writes three rows. Example: a back neckline of 3.5
                                ' * 2 with dUnits 1 gives 7, and top waistlines of 12.0 and 13.0
                                ' print as 12 and 13.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdUFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdUBWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)
                            ' For the Tankini One Shoulder and Ballerina, the necklines are
                            ' not doubled and the top waistlines use the UF and UB values.
                            Case "One Shoulder", "Ballerina"
                                ' One Shoulder and Ballerina write six rows: the undoubled
                                ' necklines, both armholes and the UF and UB top waistlines.
                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Neckline Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBNeckLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Front Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdFArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Back Armhole Length:</strong></div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdBArmLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdUFWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                                sBodyText = (sBodyText & "<tr>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div><strong>Top Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                                sBodyText = (sBodyText & "<div>" & Math.Round(gdUBWaistLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                                sBodyText = (sBodyText & "</td>" & vbCrLf)
                                sBodyText = (sBodyText & "</tr>" & vbCrLf)

                        End Select
                    End With

            End Select
        End With

        ' This runs after the whole Select, so for Bikini and Tankini the panty rows always
        ' come after the top's rows. Maillot styles print their leg openings inside their own
        ' branches and never reach this block. Or evaluates both comparisons, which is
        ' harmless here because both are plain reads.
        If udtStyleText.Silhouette = "Bikini" Or udtStyleText.Silhouette = "Tankini" Then
            ' This Select on LStyle runs only for Bikini and Tankini. A Maillot with LStyle 3 adds
            ' nothing here.
            Select Case udtStyle.LStyle
                ' Only LStyle values 1 through 6 inclusive add panty rows. Zero, negatives and
                ' 7 or more add nothing. The foundation sheet instead accepts any LStyle above
                ' zero.
                Case 1 To 6
                    ' The panty rows are appended straight after the top's last row, with no
                    ' spacer in between. The foundation panty block instead opens with a spacer.
                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Panties Front Waistline:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' The panty waistlines double the same gdFWaistLength and gdBWaistLength
                    ' that the top waistline rows use. For a Tank or Halter top both pairs
                    ' therefore show the same numbers. For example, 6.2 * 2 * 2.54 = 31.496,
                    ' which shows as 31.5 with 2 digits.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Panties Back Waistline:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' Example: gdBWaistLength 7.5 with dUnits 1 gives 15.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBWaistLength * 2 * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Front Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' These are the only leg rows on a Bikini or Tankini sheet, because no branch
                    ' for those silhouettes writes leg openings of its own.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdFLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)

                    sBodyText = (sBodyText & "<tr>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textLabel"">" & vbCrLf)
                    sBodyText = (sBodyText & "<div><strong>Back Leg Opening:</strong></div>" & vbCrLf & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "<td class=""textData"">" & vbCrLf)
                    ' The sub ends after this row and writes no closing spacer. The caller closes
                    ' the table.
                    sBodyText = (sBodyText & "<div>" & Math.Round(gdBLegLength * udtGlobal.dUnits, udtGlobal.RoundUnits) & "</div>" & vbCrLf)
                    sBodyText = (sBodyText & "</td>" & vbCrLf)
                    sBodyText = (sBodyText & "</tr>" & vbCrLf)
            End Select
        End If

    End Sub

End Module
