Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Gesture
Imports DevExpress.Utils.Frames

Partial Module modWDrawings

    ''' <summary>
    ''' Places hem drawing symbols on the sketch from the current style. It reads udtStyle,
    ''' giGarmentType and iLength as they stand when called, so these must be set beforehand. It
    ''' places zero or more symbols and removes none. A combination that matches no case places
    ''' nothing and raises no error.
    ''' </summary>
    Friend Sub GetHemlineTreatment()

        ' SymbolName is overwritten before each call and serves only to pass the name on.
        Dim SymbolName As String
        ' InsPt is not assigned anywhere in this method, so every call below receives the same
        ' value.
        Dim InsPt As modStructures.Point2d


        ' HemlineTreatment values outside 1 to 9 match no case and place nothing, without raising
        ' an error.
        Select Case modStructures.udtStyle.HemlineTreatment
            ' HemlineTreatment 1 draws ruffles. Each name is built from three parts. The sweep
            ' gives the prefix (1 Straight, 2 Flared, 3 Tapered), the middle word is Ruffle, and
            ' iLength gives the suffix (3 Long, 2 Knee, anything else Short). For a sweep of 1 to
            ' 3, exactly one PlaceDrawingSymbolBP call runs. For example, HemlineSweep 3 with
            ' iLength 2 makes one call with TaperedRuffleKnee.
            Case 1
                ' A HemlineSweep outside 1 to 3 places nothing. None of the sweep selects in this
                ' method has a Case Else.
                Select Case modStructures.udtStyle.HemlineSweep
                    ' Sweep 1 gives the Straight prefix. Each sweep case holds its own three-way
                    ' length select. A new sweep value therefore needs a whole new Case here, with
                    ' its own three names, before it draws anything.
                    Case 1
                        ' iLength 3 picks the Long symbol and 2 picks the Knee symbol. Any other
                        ' value, including 0, 1 or a negative number, falls to Case Else and picks
                        ' Short.
                        Select Case iLength
                            ' Select Case runs only the first Case that matches, so exactly one
                            ' name is assigned and one call is made each time this select runs.
                            Case Is = 3
                                SymbolName = "StraightRuffleLong"
                                ' Symbol names are plain strings, so a misspelt or renamed symbol
                                ' still compiles. The name must match one that
                                ' PlaceDrawingSymbolBP can find. There is no error handling here,
                                ' so an exception from one call skips every later call in the
                                ' method.
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            ' iLength 2 under sweep 1 ends with a single call for
                            ' StraightRuffleKnee, and this treatment adds nothing else.
                            Case Is = 2
                                SymbolName = "StraightRuffleKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "StraightRuffleShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Sweep 2 changes the prefix to Flared and keeps the Ruffle word and the same
                    ' length suffixes. For example, sweep 2 with iLength 0 reaches the Case Else
                    ' and draws FlaredRuffleShort.
                    Case 2
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "FlaredRuffleLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "FlaredRuffleKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "FlaredRuffleShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Sweep 3 gives Tapered names. Under this treatment the tapered sweep still
                    ' has a Short fallback, so iLength 1 or 0 draws TaperedRuffleShort.
                    Case 3
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "TaperedRuffleLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "TaperedRuffleKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "TaperedRuffleShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                End Select
            ' Treatments 2 and 3 place exactly the same Flounce symbols. Making one of them draw
            ' differently means changing only that branch.
            Case 2
                ' Treatment 2 draws flounces with the same prefix and suffix scheme as ruffles,
                ' with Flounce as the middle word. For example, sweep 1 with iLength 3 makes one
                ' call with StraightFlounceLong.
                Select Case modStructures.udtStyle.HemlineSweep
                    Case Is = 1
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "StraightFlounceLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "StraightFlounceKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "StraightFlounceShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Flared flounce names. Sweep 2 with iLength 1 matches neither 3 nor 2, so it
                    ' reaches the Case Else and draws FlaredFlounceShort.
                    Case Is = 2
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "FlaredFlounceLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "FlaredFlounceKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "FlaredFlounceShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Tapered flounce names. Sweep 3 with iLength 2 makes one call with
                    ' TaperedFlounceKnee.
                    Case Is = 3
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "TaperedFlounceLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "TaperedFlounceKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "TaperedFlounceShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                End Select
            ' The symbol names here are identical to the treatment 2 mapping for every sweep and
            ' length.
            Case 3
                ' Treatment 3 reads only HemlineSweep and iLength, the same two fields that
                ' treatment 2 reads. For example, sweep 2 with iLength 2 makes one call with
                ' FlaredFlounceKnee here.
                Select Case modStructures.udtStyle.HemlineSweep
                    Case Is = 1
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "StraightFlounceLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "StraightFlounceKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "StraightFlounceShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    Case Is = 2
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "FlaredFlounceLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "FlaredFlounceKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "FlaredFlounceShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    Case Is = 3
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "TaperedFlounceLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "TaperedFlounceKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "TaperedFlounceShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                End Select
            ' Treatment 4 draws scallops. Its middle word is the plural Scallops, unlike Ruffle
            ' and Flounce, and the symbol names must be spelt that way to match. Sweep 1 with
            ' iLength 2 gives one call with StraightScallopsKnee.
            Case 4
                Select Case modStructures.udtStyle.HemlineSweep
                    Case Is = 1
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "StraightScallopsLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "StraightScallopsKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "StraightScallopsShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Flared scallop names. iLength 3 draws FlaredScallopsLong, and any length
                    ' other than 2 or 3 draws FlaredScallopsShort.
                    Case Is = 2
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "FlaredScallopsLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "FlaredScallopsKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "FlaredScallopsShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Tapered scallop names follow the same one-call rule. For example, iLength 2
                    ' draws TaperedScallopsKnee.
                    Case Is = 3
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "TaperedScallopsLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "TaperedScallopsKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "TaperedScallopsShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                End Select
            ' Treatment 5 draws points with the same one-call-per-style scheme. HemlineSweep 3
            ' with iLength 5 falls to the Case Else and draws TaperedPointsShort.
            Case 5
                Select Case modStructures.udtStyle.HemlineSweep
                    Case Is = 1
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "StraightPointsLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "StraightPointsKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "StraightPointsShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Flared points. Sweep 2 with iLength 3 makes one call with FlaredPointsLong.
                    Case Is = 2
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "FlaredPointsLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "FlaredPointsKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "FlaredPointsShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    ' Tapered points. Sweep 3 with iLength 2 makes one call with
                    ' TaperedPointsKnee.
                    Case Is = 3
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "TaperedPointsLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "TaperedPointsKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "TaperedPointsShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                End Select
            ' Treatment 6 draws godets and is the only treatment that can make more than one call
            ' in a run. It first splits on giGarmentType. Type 3 goes through ULength and then
            ' LStyle, type 8 through LStyle alone, and every other type through HemlineSweep with
            ' FDarts and WaistFit. One style can produce anywhere from no calls up to six, as the
            ' branches below trace.
            Case 6
                ' Only the godet treatment depends on giGarmentType and the style fields LStyle,
                ' ULength, LYoke, FDarts and WaistFit. Every other treatment uses only
                ' HemlineSweep and iLength.
                Select Case giGarmentType
                    ' Example for type 3: ULength 2, LStyle 6, LYoke 2 and iLength 3 reach the
                    ' LYoke 2 case. That case calls FlaredGodetLong and then FlaredLongHem,
                    ' whatever HemlineSweep holds.
                    Case 3
                        ' For giGarmentType 3 with ULength 4, LStyle 5 and 6 get the
                        ' princess-godet sets. Every other LStyle, including 4, gets godet plus
                        ' hem. Any other ULength goes to the Case Else, where LStyle 4 gets the
                        ' princess-godet sets and LStyle 6 switches on LYoke. The same LStyle
                        ' value can therefore draw differently depending on ULength.
                        Select Case modStructures.udtStyle.ULength
                            ' ULength is compared only with 4 and is read only under giGarmentType
                            ' 3 in this method. Example: LStyle 5, sweep 3 and iLength 2 call
                            ' TaperedGodetKnee and then PrincessGodetKnee, two calls in that
                            ' order.
                            Case 4
                                Select Case modStructures.udtStyle.LStyle
                                    ' Case Is = 5, 6 matches either value. Case Is = n and Case n
                                    ' are used interchangeably throughout this method and make the
                                    ' same test.
                                    Case Is = 5, 6
                                        Select Case modStructures.udtStyle.HemlineSweep
                                            ' The full sequences for sweep 1 here are as follows.
                                            ' iLength 3 gives StraightGodetLong,
                                            ' PrincessGodetLong, StraightGodetLong and
                                            ' StraightLong. iLength 2 gives StraightGodetKnee,
                                            ' PrincessGodetKnee and StraightGodetKnee. Any other
                                            ' length gives StraightGodetShort alone.
                                            Case Is = 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                ' This second select covers only lengths 2 and 3 and
                                                ' has no Case Else. For any other iLength, only the
                                                ' godet symbol from the select above is placed. The
                                                ' same two-step pattern repeats in every
                                                ' princess-godet branch below.
                                                Select Case iLength
                                                    ' PrincessGodetKnee is placed before the second
                                                    ' StraightGodetKnee. Swapping the two selects would
                                                    ' change the order in which the names reach
                                                    ' PlaceDrawingSymbolBP.
                                                    Case Is = 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "PrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        ' StraightLong is placed only for length 3 and only
                                                        ' after the princess and godet symbols. The iLength
                                                        ' 2 case above has no Knee counterpart of it.
                                                        SymbolName = "StraightLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' The sweep 2 sequences are as follows. iLength 3
                                            ' gives FlaredGodetLong, FlaredKnee, FlaredLong and
                                            ' FlaredPrincessGodetLong. iLength 2 gives
                                            ' FlaredGodetKnee, FlaredKnee and
                                            ' FlaredPrincessGodetKnee. Any other length gives
                                            ' FlaredGodetShort alone.
                                            Case Is = 2
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        ' FlaredKnee is placed for both length 2 and length
                                                        ' 3. A long flared style therefore gets FlaredKnee
                                                        ' as well as FlaredLong.
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        ' FlaredPrincessGodetLong comes last, after
                                                        ' FlaredKnee and FlaredLong. The Knee case above
                                                        ' likewise places its princess symbol after
                                                        ' FlaredKnee.
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' The tapered sequences are as follows. iLength 3
                                            ' gives TaperedGodetLong then PrincessGodetLong.
                                            ' iLength 2 gives TaperedGodetKnee then
                                            ' PrincessGodetKnee. Any other length gives
                                            ' TaperedGodetShort only. The princess names here
                                            ' carry no Tapered prefix.
                                            Case Is = 3
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "TaperedGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                ' The tapered sweep adds only the PrincessGodet
                                                ' symbol for lengths 2 and 3. It has no counterpart
                                                ' of the extra StraightLong or FlaredKnee symbols
                                                ' used by the other sweeps.
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "PrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                    ' Every sweep in this fallback places a godet symbol plus the
                                    ' matching hem symbol for all three lengths, so the short
                                    ' length is covered here.
                                    Case Else
                                        ' Each case here makes exactly two calls: a godet symbol,
                                        ' then a hem symbol with the same prefix and length. For
                                        ' example, sweep 3 with iLength 1 calls TaperedGodetShort
                                        ' and then TaperedShortHem.
                                        Select Case modStructures.udtStyle.HemlineSweep
                                            Case 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        ' The hem names put the length before the word Hem,
                                                        ' as in StraightLongHem. The godet names end with
                                                        ' the length, as in StraightGodetLong, so the two
                                                        ' sets are not built the same way.
                                                        SymbolName = "StraightLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            Case Is = 2
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            Case 3
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "TaperedGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "TaperedLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "TaperedKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "TaperedShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                End Select
                            ' ULength values other than 4, including 0, land here, and LStyle
                            ' alone picks the set.
                            Case Else
                                ' LStyle is read again here, but the special cases differ from the
                                ' ULength 4 block. Values 4 and 6 have their own branches, and 5
                                ' drops to the Case Else. So LStyle 5 with ULength 3, sweep 1 and
                                ' iLength 2 calls StraightGodetKnee and then StraightKneeHem.
                                Select Case modStructures.udtStyle.LStyle
                                    ' For LStyle 4 the three sweeps place the same symbols as
                                    ' LStyle 5 and 6 do with ULength 4. The one addition is
                                    ' PrincessShort when the sweep is 2.
                                    Case 4
                                        Select Case modStructures.udtStyle.HemlineSweep
                                            Case 1
                                                ' Sweep 1 under LStyle 4 gives the same sequences as
                                                ' sweep 1 under ULength 4. A short length gives
                                                ' StraightGodetShort alone, because the second
                                                ' select handles only 2 and 3.
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "PrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' Sweep 2 under LStyle 4 can make up to five calls.
                                            ' For iLength 3 they are FlaredGodetLong, FlaredKnee,
                                            ' FlaredLong, FlaredPrincessGodetLong and, last,
                                            ' PrincessShort. For iLength 1 they are only
                                            ' FlaredGodetShort and then PrincessShort.
                                            Case Is = 2
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                ' PrincessShort is placed for every iLength, and
                                                ' only for sweep 2 in this LStyle. It comes after
                                                ' the length-dependent flared symbols.
                                                SymbolName = "PrincessShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            ' This matches the tapered sweep under ULength 4. A
                                            ' short length gets TaperedGodetShort only, and this
                                            ' sweep adds no PrincessShort.
                                            Case Is = 3
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "TaperedGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "PrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                    ' This branch selects on LYoke, not HemlineSweep, so the sweep
                                    ' setting has no effect here. A tapered sweep still gets
                                    ' straight or flared symbols. LYoke values other than 1, 2, 4
                                    ' and 6 place nothing. LYoke 1 and 2 add a hem symbol for
                                    ' every length, while 4 and 6 add princess symbols for lengths
                                    ' 2 and 3 only.
                                    Case Is = 6
                                        Select Case modStructures.udtStyle.LYoke
                                            ' LYoke is read only in this branch and in LStyle 7
                                            ' under giGarmentType 8. LYoke 1 gives Straight names
                                            ' even when HemlineSweep is 2. For example, LYoke 1,
                                            ' sweep 2 and iLength 3 call StraightGodetLong and
                                            ' then StraightLongHem.
                                            Case 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' LYoke 2 gives a flared godet plus a flared hem
                                            ' symbol for every length, whatever the sweep.
                                            Case 2
                                                ' A short length under LYoke 2 calls
                                                ' FlaredGodetShort and then FlaredShortHem, two
                                                ' calls through the Case Else.
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' LYoke 4 places the straight princess-godet set, the
                                            ' same symbols as sweep 1 with LStyle 4.
                                            Case 4
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                ' For iLength 3 this case gives StraightGodetLong,
                                                ' PrincessGodetLong, StraightGodetLong and
                                                ' StraightLong, in that order. A short length gives
                                                ' only StraightGodetShort.
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "PrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "PrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' LYoke 6 places the flared princess-godet set. This
                                            ' matches sweep 2 with LStyle 4, but without
                                            ' PrincessShort.
                                            Case 6
                                                ' With iLength 2 the calls are FlaredGodetKnee,
                                                ' FlaredKnee and FlaredPrincessGodetKnee. With a
                                                ' short length only FlaredGodetShort is placed,
                                                ' because the second select handles only 2 and 3.
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                    ' This is the fallback for LStyle values other than 4 and 6.
                                    ' It places godet plus matching hem for every sweep and
                                    ' length, the same as the ULength 4 fallback above.
                                    Case Else
                                        Select Case modStructures.udtStyle.HemlineSweep
                                            Case Is = 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "StraightShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' In this fallback, sweep 2 with iLength 3 calls
                                            ' FlaredGodetLong and then FlaredLongHem.
                                            Case Is = 2
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' Unlike the tapered princess branches, this tapered
                                            ' fallback covers the short length. iLength 0 calls
                                            ' TaperedGodetShort and then TaperedShortHem.
                                            Case Is = 3
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "TaperedGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "TaperedLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "TaperedGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "TaperedKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "TaperedGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "TaperedShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                End Select
                        End Select
                    ' giGarmentType 8 does not look at ULength; LStyle alone picks the branch.
                    Case 8
                        ' Garment type 8 uses LStyle 4 and 7 for its special branches, where type
                        ' 3 uses 4 and 6. LStyle 6 under type 8 therefore lands in the Case Else
                        ' and gets godet plus hem, not the LYoke choice.
                        Select Case modStructures.udtStyle.LStyle
                            ' For sweeps 1 and 3 this places the same symbols as LStyle 4 under
                            ' giGarmentType 3. Sweep 2 differs only in where PrincessShort falls
                            ' in the call order.
                            Case 4
                                Select Case modStructures.udtStyle.HemlineSweep
                                    Case 1
                                        ' For sweep 1, iLength 3 gives StraightGodetLong,
                                        ' PrincessGodetLong, StraightGodetLong and StraightLong. A
                                        ' short length gives StraightGodetShort alone.
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    Case 2
                                        ' PrincessShort is placed first here, before the
                                        ' length-dependent symbols, and for every iLength. In the
                                        ' LStyle 4 branch under giGarmentType 3 it is placed last,
                                        ' so the call order differs between the two branches.
                                        SymbolName = "PrincessShort"
                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        ' After PrincessShort, iLength 3 adds FlaredGodetLong,
                                        ' FlaredKnee, FlaredLong and FlaredPrincessGodetLong, five
                                        ' calls in all. A short length gives PrincessShort and
                                        ' then FlaredGodetShort.
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "FlaredGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "FlaredGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "FlaredKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredPrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "FlaredKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredPrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    Case 3
                                        ' For the tapered sweep under type 8, iLength 2 calls
                                        ' TaperedGodetKnee and then PrincessGodetKnee, and a short
                                        ' length calls only TaperedGodetShort.
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "TaperedGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "TaperedGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "TaperedGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                End Select
                            ' This follows the same LYoke rule as LStyle 6 under giGarmentType 3.
                            ' HemlineSweep is ignored. LYoke 1 and 2 give godet plus hem symbols,
                            ' 4 and 6 give the princess godet sets, and any other LYoke places
                            ' nothing. The two blocks hold the same mapping, so a change to one
                            ' leaves the other as it was.
                            Case 7
                                Select Case modStructures.udtStyle.LYoke
                                    ' Under LStyle 7, LYoke 1 with iLength 0 calls
                                    ' StraightGodetShort and then StraightShortHem, both from the
                                    ' Case Else.
                                    Case 1
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightShortHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    Case 2
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "FlaredGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "FlaredGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredShortHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    ' Example: LStyle 7, LYoke 4 and iLength 2 call
                                    ' StraightGodetKnee, PrincessGodetKnee and StraightGodetKnee,
                                    ' in that order.
                                    Case 4
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    ' LYoke 6 with iLength 3 calls FlaredGodetLong, FlaredKnee,
                                    ' FlaredLong and FlaredPrincessGodetLong. A short length gives
                                    ' FlaredGodetShort alone.
                                    Case 6
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "FlaredGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "FlaredGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "FlaredKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredPrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "FlaredKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredPrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                End Select
                            ' LStyle values other than 4 and 7 get godet plus matching hem for
                            ' every sweep and length.
                            Case Else
                                ' Example: LStyle 6, sweep 2 and iLength 2 under type 8 call
                                ' FlaredGodetKnee and then FlaredKneeHem.
                                Select Case modStructures.udtStyle.HemlineSweep
                                    Case 1
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightShortHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    Case 2
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "FlaredGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "FlaredGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "FlaredGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "FlaredShortHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    Case 3
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "TaperedGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "TaperedLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "TaperedGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "TaperedKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "TaperedGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "TaperedShortHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                End Select
                        End Select
                    ' Every giGarmentType other than 3 and 8, including 0, takes this path. Here
                    ' FDarts and WaistFit decide the extra symbols instead of LStyle and LYoke.
                    Case Else
                        ' On this path HemlineSweep is checked before FDarts, the reverse of types
                        ' 3 and 8, where LStyle comes first. Each of the three sweeps has its own
                        ' FDarts select, so keeping the FDarts cases in step means editing all
                        ' three.
                        Select Case modStructures.udtStyle.HemlineSweep
                            Case 1
                                ' For FDarts 8, 9, 12 and 13, only lengths 2 and 3 place anything.
                                ' Any other iLength leaves the sketch with no godet or hem symbol
                                ' for this sweep. Only the Case Else below covers the short
                                ' length.
                                Select Case modStructures.udtStyle.FDarts
                                    Case Is = 8, 9, 12
                                        Select Case iLength
                                            ' For FDarts 9 and iLength 2 this gives
                                            ' PrincessGodetKnee and then StraightGodetKnee, and no
                                            ' hem symbol is added in this case.
                                            Case Is = 2
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            ' Length 3 adds StraightLong after the godet. This is
                                            ' the same Long-only extra that the straight princess
                                            ' sets place under garment types 3 and 8.
                                            Case Is = 3
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    ' FDarts 13 places the same symbols as 8, 9 and 12, with a
                                    ' PrincessPanelGodet symbol placed ahead of them.
                                    Case Is = 13
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "PrincessPanelGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            ' With iLength 3, FDarts 13 makes four calls, the most
                                            ' for sweep 1 on this path: PrincessPanelGodetLong,
                                            ' PrincessGodetLong, StraightGodetLong and
                                            ' StraightLong.
                                            Case Is = 3
                                                SymbolName = "PrincessPanelGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    ' FDarts values outside 8, 9, 12 and 13 get a godet plus a
                                    ' straight hem symbol for all three lengths.
                                    Case Else
                                        ' FDarts 0 lands in this Case Else. For a short length it
                                        ' gets StraightGodetShort and then StraightShortHem.
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "StraightGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "StraightGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Else
                                                SymbolName = "StraightGodetShort"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightShortHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                End Select
                            ' WaistFit is read only in this sweep-2 branch. Everywhere else in the
                            ' method it has no effect on which symbols are placed.
                            Case Is = 2
                                Select Case modStructures.udtStyle.FDarts
                                    ' Example: FDarts 12, WaistFit 2 and iLength 3 call
                                    ' PrincessShort, StraightSideFlGodetLong and
                                    ' FlaredPrincessGodetLong, in that order.
                                    Case 8, 9, 12
                                        SymbolName = "PrincessShort"
                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        ' PrincessShort is placed before WaistFit is checked. A
                                        ' WaistFit other than 1 or 2 therefore still gets
                                        ' PrincessShort and nothing else.
                                        Select Case modStructures.udtStyle.WaistFit
                                            ' WaistFit 1 gives the same flared princess sequence
                                            ' as sweep 2 under garment type 3 with LStyle 4. The
                                            ' difference is that PrincessShort comes first here
                                            ' instead of last, which is the order type 8 uses.
                                            Case Is = 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' WaistFit 2 places a StraightSideFl godet for every
                                            ' length. It then adds only the FlaredPrincessGodet
                                            ' symbol for lengths 2 and 3. FlaredKnee and
                                            ' FlaredLong are not added here, unlike under WaistFit
                                            ' 1.
                                            Case Is = 2
                                                ' For a short length, only StraightSideFlGodetShort
                                                ' follows PrincessShort, so this case makes two
                                                ' calls.
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                    ' FDarts 13 places the same set as 8, 9 and 12 and adds
                                    ' FlaredPrinPanelGodet symbols for lengths 2 and 3.
                                    Case 13
                                        ' Example: FDarts 13, WaistFit 1 and iLength 2 call
                                        ' PrincessShort, FlaredGodetKnee, FlaredKnee,
                                        ' FlaredPrincessGodetKnee and FlaredPrinPanelGodetKnee,
                                        ' five calls.
                                        SymbolName = "PrincessShort"
                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        ' As with FDarts 8, 9 and 12, PrincessShort is already
                                        ' placed at this point, so a WaistFit other than 1 or 2
                                        ' adds nothing further.
                                        Select Case modStructures.udtStyle.WaistFit
                                            Case 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrinPanelGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    ' For length 3 the panel symbol is placed before
                                                    ' FlaredPrincessGodetLong, whereas the Knee case
                                                    ' above places it after FlaredPrincessGodetKnee.
                                                    ' This case makes six calls in all, the most any
                                                    ' style gets from this method.
                                                    Case Is = 3
                                                        SymbolName = "FlaredKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrinPanelGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' Under WaistFit 2 with FDarts 13, iLength 3 gives
                                            ' PrincessShort, StraightSideFlGodetLong,
                                            ' FlaredPrincessGodetLong and
                                            ' FlaredPrinPanelGodetLong, in that order.
                                            Case Is = 2
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                                Select Case iLength
                                                    Case Is = 2
                                                        SymbolName = "FlaredPrincessGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrinPanelGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 3
                                                        SymbolName = "FlaredPrincessGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredPrinPanelGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                    Case Else
                                        ' No PrincessShort is placed in this FDarts fallback,
                                        ' unlike the two branches above. A WaistFit other than 1
                                        ' or 2 here places no symbol at all.
                                        Select Case modStructures.udtStyle.WaistFit
                                            ' WaistFit 1 makes two calls per length: a flared
                                            ' godet and then the matching flared hem. For example,
                                            ' FDarts 0 with iLength 2 calls FlaredGodetKnee and
                                            ' then FlaredKneeHem.
                                            Case Is = 1
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "FlaredGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "FlaredGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "FlaredGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                            ' WaistFit 2 swaps the godet for the StraightSideFl
                                            ' variant but keeps the Flared hem symbol, for all
                                            ' three lengths.
                                            Case Is = 2
                                                Select Case iLength
                                                    Case Is = 3
                                                        SymbolName = "StraightSideFlGodetLong"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredLongHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Is = 2
                                                        SymbolName = "StraightSideFlGodetKnee"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredKneeHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                    Case Else
                                                        SymbolName = "StraightSideFlGodetShort"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                        SymbolName = "FlaredShortHem"
                                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                End Select
                                        End Select
                                End Select
                            ' With sweep 3 on this path, nothing is placed when iLength is neither
                            ' 2 nor 3. The tapered godet select below has no Case Else, and every
                            ' FDarts branch after it also handles only 2 and 3. Every other sweep
                            ' in the method instead falls back to a Short symbol for any other
                            ' length.
                            Case 3
                                ' This select has no Case Else, so a short length gets no tapered
                                ' godet symbol.
                                Select Case iLength
                                    ' With iLength 3 and FDarts 8, the calls are TaperedGodetLong,
                                    ' PrincessGodetLong and StraightLong. StraightGodetLong, which
                                    ' sweep 1 adds for the same FDarts, is not placed here.
                                    Case Is = 3
                                        SymbolName = "TaperedGodetLong"
                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                    Case Is = 2
                                        SymbolName = "TaperedGodetKnee"
                                        modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                End Select
                                ' The extra princess symbols chosen by FDarts are placed after the
                                ' tapered godet above.
                                Select Case modStructures.udtStyle.FDarts
                                    Case 8, 9, 12
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    ' FDarts 13 adds PrincessPanelGodet symbols to the set used
                                    ' for 8, 9 and 12.
                                    Case 13
                                        ' Here the panel symbol follows PrincessGodet, whereas
                                        ' under sweep 1 PrincessPanelGodet comes first. For
                                        ' iLength 2 the calls are TaperedGodetKnee,
                                        ' PrincessGodetKnee and PrincessPanelGodetKnee.
                                        Select Case iLength
                                            Case Is = 2
                                                SymbolName = "PrincessGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "PrincessPanelGodetKnee"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 3
                                                SymbolName = "PrincessGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "PrincessPanelGodetLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                                SymbolName = "StraightLong"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                    ' Only tapered hem symbols for lengths 2 and 3 are placed
                                    ' here; any other length adds nothing.
                                    Case Else
                                        ' For FDarts 0 and iLength 3, this adds TaperedLongHem
                                        ' after TaperedGodetLong, two calls in all.
                                        Select Case iLength
                                            Case Is = 3
                                                SymbolName = "TaperedLongHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                            Case Is = 2
                                                SymbolName = "TaperedKneeHem"
                                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                                        End Select
                                End Select
                        End Select
                End Select
            ' The hand treatment uses the plain sweep-by-length mapping, with no garment or style
            ' checks.
            Case 7
                Select Case modStructures.udtStyle.HemlineSweep
                    Case 1
                        ' Sweep 1 with iLength 3 makes one call with StraightHandLong. The names
                        ' follow the prefix, Hand, length-suffix pattern of treatments 1 to 5.
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "StraightHandLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "StraightHandKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "StraightHandShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    Case 2
                        ' Flared hand names. iLength 2 draws FlaredHandKnee, and any other length
                        ' except 3 draws FlaredHandShort.
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "FlaredHandLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "FlaredHandKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "FlaredHandShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                    Case 3
                        ' Tapered hand names. A short length draws TaperedHandShort with one call.
                        Select Case iLength
                            Case Is = 3
                                SymbolName = "TaperedHandLong"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Is = 2
                                SymbolName = "TaperedHandKnee"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                            Case Else
                                SymbolName = "TaperedHandShort"
                                modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End Select
                End Select
            Case 8
                ' Treatment 8 draws ribbing with one call per style. Sweep 1 with iLength 3 makes
                ' one call with StraightRibbingLong.
                Select Case modStructures.udtStyle.HemlineSweep
                    Case 1
                        ' The If/ElseIf chain keeps the same rule as the Select Case blocks: 3 is
                        ' Long, 2 is Knee, anything else is Short.
                        If iLength = 3 Then
                            SymbolName = "StraightRibbingLong"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        ElseIf iLength = 2 Then
                            SymbolName = "StraightRibbingKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        Else
                            SymbolName = "StraightRibbingShort"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End If
                    Case 2
                        ' Sweep 2 with iLength 0 fails both tests and draws FlaredRibbingShort.
                        If iLength = 3 Then
                            SymbolName = "FlaredRibbingLong"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        ElseIf iLength = 2 Then
                            SymbolName = "FlaredRibbingKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        Else
                            SymbolName = "FlaredRibbingShort"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End If
                    Case 3
                        ' Tapered ribbing. iLength 2 passes the ElseIf and draws
                        ' TaperedRibbingKnee.
                        If iLength = 3 Then
                            SymbolName = "TaperedRibbingLong"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        ElseIf iLength = 2 Then
                            SymbolName = "TaperedRibbingKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        Else
                            SymbolName = "TaperedRibbingShort"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End If
                End Select
            ' Pleats use the same sweep-by-length If/ElseIf pattern as ribbing, with no garment or
            ' style checks.
            Case 9
                Select Case modStructures.udtStyle.HemlineSweep
                    Case 1
                        ' Treatment 9 draws pleats. Sweep 1 with iLength 2 passes the ElseIf and
                        ' makes one call with StraightPleatsKnee.
                        If iLength = 3 Then
                            SymbolName = "StraightPleatsLong"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        ElseIf iLength = 2 Then
                            SymbolName = "StraightPleatsKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        Else
                            SymbolName = "StraightPleatsShort"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End If
                    Case 2
                        ' Flared pleats use the same three-way test, so iLength 1 draws
                        ' FlaredPleatsShort.
                        If iLength = 3 Then
                            SymbolName = "FlaredPleatsLong"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        ElseIf iLength = 2 Then
                            SymbolName = "FlaredPleatsKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        Else
                            SymbolName = "FlaredPleatsShort"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End If
                    Case 3
                        ' iLength 3 draws TaperedPleatsLong and iLength 2 draws TaperedPleatsKnee,
                        ' each with a single call.
                        If iLength = 3 Then
                            SymbolName = "TaperedPleatsLong"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        ElseIf iLength = 2 Then
                            SymbolName = "TaperedPleatsKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        Else
                            SymbolName = "TaperedPleatsKnee"
                            modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, InsPt)
                        End If
                End Select
        End Select
    End Sub

End Module
