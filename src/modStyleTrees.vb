''' <summary>
''' Builds the style-options tree for each garment family. Every sub clears tvStyleOptions and adds
''' one top-level branch per option category that has entries, then one child node per option. Every
''' sub uses the same image indices: 0 for a category branch, 1 for an option that is not current,
''' and 2 for the current option.
''' </summary>
Module modStyleTrees
    ''' <summary>
    ''' Holds the most recently added option node. It is shared by every sub in this module and is
    ''' only meaningful while a tree is being built.
    ''' </summary>
    Dim Nodx As TreeNode
    ''' <summary>
    ''' Holds the category branch currently being filled. It is shared by all the subs here and is
    ''' reassigned for each branch, so it only points at the last branch added once a build
    ''' finishes.
    ''' </summary>
    Dim RootNode As TreeNode

    ''' <summary>
    ''' Builds the tree for the general garment layout, with bodice and skirt categories together.
    ''' Branch order in the tree follows the order of the blocks below. Some branches also need a
    ''' udtShowOptions flag besides a nonzero count.
    ''' </summary>
    Friend Sub SetStyleOptionsTree()
        ' Every branch of this build shares one Try, so an exception in any branch stops all the
        ' branches after it. The branches added before the failure stay in the cleared tree, and
        ' the later categories are missing until the next build succeeds.
        Try
            ' The tree stays hidden while it is cleared and refilled, so a half-built tree is
            ' never shown. If anything below throws, the Catch runs before the tree is shown
            ' again, and the tree stays hidden.
            tvStyleOptions.Visible = False
            ' Clearing first means no branch from a previous garment or style survives the
            ' rebuild.
            tvStyleOptions.Nodes.Clear()

            ' A UStyle count of 0 or below skips this whole block, so there is no upper style
            ' branch. Whatever branch is added next becomes node 0, which is the node selected at
            ' the end.
            If udtCount.UStyle > 0 Then
                ' Only garment type 3 gets the "Bodice Style" label. Every other type gets the
                ' plain "Style" label. The tag set below is "UStyle" either way.
                Select Case giGarmentType
                    ' giGarmentType is compared with the integer 3 here and in the lower style
                    ' label below, and nowhere else in this tree. The garment type therefore
                    ' changes labels but never changes which branches appear.
                    Case Is = 3
                        ' Nodes.Add with a string creates a node, appends it after any existing
                        ' top-level nodes and returns it. RootNode therefore refers to the new
                        ' branch, and the following lines give it a tag, images and children.
                        RootNode = tvStyleOptions.Nodes.Add("Bodice Style")
                    Case Else
                        RootNode = tvStyleOptions.Nodes.Add("Style")
                End Select

                ' The tag, not the label, identifies the category. Labels repeat across branches
                ' ("Style", "Pocket"), but tags do not within one tree.
                RootNode.Tag = "UStyle"
                ' Category branches use image 0 both normally and when selected, so a selected
                ' branch never looks like a chosen option.
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UStyle > 0 Then
                    ' Reads entries 0 to count - 1, so the options array must hold at least that
                    ' many entries. With a UStyle count of 3, entries 0, 1 and 2 become three
                    ' child nodes in array order. An index past the array's end throws, and the
                    ' Catch handles it.
                    For i As Integer = 0 To udtCount.UStyle - 1
                        ' Each Add appends to the end of this branch's children, so the children
                        ' keep array order. The label uses the entry's ToString, while the test
                        ' below compares the entry itself with StyleName.
                        Nodx = RootNode.Nodes.Add(udtOptions.UStyle(i).ToString)
                        ' The style branch marks the current option by comparing with
                        ' udtStyle.StyleName. Every other branch compares with the matching
                        ' udtStyleText field. If no entry matches, no child gets image 2. If two
                        ' entries match, both do.
                        If udtStyle.StyleName = udtOptions.UStyle(i) Then
                            ' Image 2 marks the option the garment currently uses.
                            Nodx.ImageIndex = 2
                        Else
                            ' Image 1 marks an option that is offered but not in use. With
                            ' StyleName equal to entry 1 of three entries, entries 0 and 2 take
                            ' this path and entry 1 takes image 2.
                            Nodx.ImageIndex = 1
                        End If
                        ' Every option shows image 2 while selected, so a highlighted option looks
                        ' the same as the current one until the selection moves.
                        Nodx.SelectedImageIndex = 2
                        ' The option tag is the same text as the node label, so code reading the
                        ' tag gets the option value itself.
                        Nodx.Tag = udtOptions.UStyle(i).ToString
                    Next
                End If
                ' Expands this branch so all of its options are listed without a click.
                RootNode.ExpandAll()
                ' Each branch scrolls itself into view as it is added. Later branches are added
                ' after this one, so this runs once per branch and not just for the last.
                RootNode.EnsureVisible()
            End If

            ' The lower style is tested independently of the upper one, so the tree can show both,
            ' either one, or neither. With a UStyle count of 0 and an LStyle count of 2, this
            ' branch becomes node 0 and is selected at the end.
            If udtCount.LStyle > 0 Then
                ' The lower style gets "Skirt Style" only for garment type 3. Otherwise it is
                ' labelled "Style", just like the upper style branch. If both counts are nonzero,
                ' two branches labelled "Style" appear, told apart only by their tags, "UStyle"
                ' and "LStyle".
                Select Case giGarmentType
                    ' This is the same test as the upper style label. Garment type 3 gives the
                    ' pair "Bodice Style" and "Skirt Style", and any other type gives two branches
                    ' both labelled "Style".
                    Case Is = 3
                        RootNode = tvStyleOptions.Nodes.Add("Skirt Style")
                    Case Else
                        RootNode = tvStyleOptions.Nodes.Add("Style")
                End Select

                ' When both style branches carry the label "Style", the tag "LStyle" is the only
                ' thing that separates this branch from the upper one.
                RootNode.Tag = "LStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LStyle > 0 Then
                    For i As Integer = 0 To udtCount.LStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                        ' The upper style is matched against udtStyle.StyleName, but the lower
                        ' style is matched against udtStyleText.LStyle. With udtStyleText.LStyle
                        ' equal to entry 0, only the first child gets image 2.
                        If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The neck branches come after the two style branches. A front count of 0 skips only
            ' the front branch, because the back branch has its own test below.
            If udtCount.FNeckline > 0 Then
                ' Neck branches use the FNeckline/BNeckline option lists, and the current value is
                ' compared against the udtStyleText field of the same name.
                RootNode = tvStyleOptions.Nodes.Add("Front Neck")
                RootNode.Tag = "FNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FNeckline > 0 Then
                    For i As Integer = 0 To udtCount.FNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FNeckline(i).ToString)
                        ' If udtStyleText.FNeckline matches none of the entries, every child here
                        ' gets image 1 and nothing in the branch marks a current front neckline.
                        If udtStyleText.FNeckline = udtOptions.FNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Back neck is added after front neck, so when both exist the front branch sits above
            ' it. Either one can appear without the other.
            If udtCount.BNeckline > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Back Neck")
                RootNode.Tag = "BNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BNeckline > 0 Then
                    For i As Integer = 0 To udtCount.BNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BNeckline(i).ToString)
                        ' With a BNeckline count of 2 and udtStyleText.BNeckline equal to entry 1,
                        ' entry 0 gets image 1 and entry 1 gets image 2.
                        If udtStyleText.BNeckline = udtOptions.BNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' This tree reads the upper closure list. The pant and skirt trees show LClosure under
            ' the same "Closure" label, so only the tags "UClosure" and "LClosure" tell the two
            ' lists apart.
            If udtCount.UClosure > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Closure")
                RootNode.Tag = "UClosure"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UClosure > 0 Then
                    For i As Integer = 0 To udtCount.UClosure - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UClosure(i).ToString)
                        ' The current closure is matched against udtStyleText.UClosure. With three
                        ' closure entries and a match at entry 2, only the last child is marked
                        ' with image 2.
                        If udtStyleText.UClosure = udtOptions.UClosure(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UClosure(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Comparison binds tighter than And, so this reads as (count > 0) And flag. Both sides
            ' are always evaluated, and the branch appears only when both hold. A nonzero ULength
            ' count alone does not show "Bodice Length".
            If udtCount.ULength > 0 And udtShowOptions.ULength Then '8/I24/22 
                ' This line runs only when both the count and udtShowOptions.ULength hold. With a
                ' ULength count of 3 and the flag False, none of the three length options is
                ' listed anywhere in this tree.
                RootNode = tvStyleOptions.Nodes.Add("Bodice Length")
                RootNode.Tag = "ULength"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.ULength > 0 Then
                    For i As Integer = 0 To udtCount.ULength - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.ULength(i).ToString)
                        ' The comparison uses udtStyleText.ULength. The swimwear tree matches
                        ' against the same field under the "Waistline" label.
                        If udtStyleText.ULength = udtOptions.ULength(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.ULength(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The front and back dart branches each need only a nonzero count. No udtShowOptions
            ' flag is read for them, unlike the torso and waist dart count branches that follow.
            If udtCount.FDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Front Darts")
                RootNode.Tag = "FDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FDarts > 0 Then
                    For i As Integer = 0 To udtCount.FDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FDarts(i).ToString)
                        ' With FDarts entries of two and udtStyleText.FDarts equal to entry 1, the
                        ' second child gets image 2 and the first gets image 1.
                        If udtStyleText.FDarts = udtOptions.FDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Back darts are tested independently of front darts, so a garment with only back dart
            ' options shows this branch without a "Front Darts" branch above it.
            If udtCount.BDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Back Darts")
                RootNode.Tag = "BDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BDarts > 0 Then
                    For i As Integer = 0 To udtCount.BDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BDarts(i).ToString)
                        ' The current back dart option is found by comparing udtStyleText.BDarts
                        ' with each entry in turn. Every entry that compares equal is marked, not
                        ' just the first.
                        If udtStyleText.BDarts = udtOptions.BDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '7/23/07 all blocks
            If (udtCount.NumFTorsoDarts > 0) And (udtShowOptions.FTorsoDarts) Then
                ' This torso-dart branch also needs udtShowOptions.FTorsoDarts. Note that the
                ' flag's name is not the same as the NumFTorsoDarts tag.
                RootNode = tvStyleOptions.Nodes.Add("Num Front Torso Darts")
                RootNode.Tag = "NumFTorsoDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumFTorsoDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumFTorsoDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumFTorsoDarts(i).ToString)
                        ' With three NumFTorsoDarts entries and udtStyleText.NumFTorsoDarts equal
                        ' to entry 2, only the last child gets image 2.
                        If udtStyleText.NumFTorsoDarts = udtOptions.NumFTorsoDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumFTorsoDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The front and back torso branches are gated separately. With FTorsoDarts set and
            ' BTorsoDarts clear, only the front branch appears, even when both counts are above 0.
            If (udtCount.NumBTorsoDarts > 0) And (udtShowOptions.BTorsoDarts) Then
                ' Shown only when udtShowOptions.BTorsoDarts is set as well as having a nonzero
                ' count.
                RootNode = tvStyleOptions.Nodes.Add("Num Back Torso Darts")
                RootNode.Tag = "NumBTorsoDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumBTorsoDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumBTorsoDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumBTorsoDarts(i).ToString)
                        ' The back torso count is matched against udtStyleText.NumBTorsoDarts. A
                        ' value outside the list leaves every child with image 1.
                        If udtStyleText.NumBTorsoDarts = udtOptions.NumBTorsoDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumBTorsoDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The front and back waist dart count branches and the LDarts "Waist Darts" branch
            ' after them can all appear together. The first two need a flag each, and the third
            ' needs only its count.
            If (udtCount.NumFWaistDarts > 0) And (udtShowOptions.FWaistDarts) Then
                ' Shown only when udtShowOptions.FWaistDarts is set as well as having a nonzero
                ' count.
                RootNode = tvStyleOptions.Nodes.Add("Num Front Waist Darts")
                RootNode.Tag = "NumFWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumFWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumFWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumFWaistDarts(i).ToString)
                        ' With two NumFWaistDarts entries and a match at entry 0, the first child
                        ' gets image 2 and the second gets image 1.
                        If udtStyleText.NumFWaistDarts = udtOptions.NumFWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumFWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' This branch is the back partner of the front waist dart branch. Its own flag is
            ' udtShowOptions.BWaistDarts, so clearing the front flag does not hide it.
            If (udtCount.NumBWaistDarts > 0) And (udtShowOptions.BWaistDarts) Then
                ' Shown only when udtShowOptions.BWaistDarts is set as well as having a nonzero
                ' count.
                RootNode = tvStyleOptions.Nodes.Add("Num Back Waist Darts")
                RootNode.Tag = "NumBWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumBWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumBWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumBWaistDarts(i).ToString)
                        ' The current back waist dart count is compared with
                        ' udtStyleText.NumBWaistDarts, field for field with the list it came from.
                        If udtStyleText.NumBWaistDarts = udtOptions.NumBWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumBWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LDarts > 0 Then
                ' "Waist Darts" is the LDarts list. It is a separate branch from the front and
                ' back waist-dart count branches above, and has its own tag.
                RootNode = tvStyleOptions.Nodes.Add("Waist Darts")
                RootNode.Tag = "LDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LDarts > 0 Then
                    For i As Integer = 0 To udtCount.LDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                        ' The current value comes from udtStyleText.LDarts. The activewear,
                        ' foundation and swimwear trees match this same list against the same
                        ' field under the label "Panty Styleline".
                        If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.UYoke > 0 Then
                ' Upper yoke options, tagged "UYoke". The skirt tree has a lower yoke branch with
                ' the same "Yoke Style" label but tagged "LYoke".
                RootNode = tvStyleOptions.Nodes.Add("Yoke Style")
                RootNode.Tag = "UYoke"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UYoke > 0 Then
                    For i As Integer = 0 To udtCount.UYoke - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UYoke(i).ToString)
                        ' The upper yoke is matched against udtStyleText.UYoke. With two yoke
                        ' entries and no match, both children show image 1.
                        If udtStyleText.UYoke = udtOptions.UYoke(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UYoke(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.WaistFit > 0 And udtShowOptions.WaistFit Then '8/I24/22 
                ' Waist fit needs both a nonzero count and udtShowOptions.WaistFit.
                RootNode = tvStyleOptions.Nodes.Add("Waist Fit")
                ' The tag "WaistFit" is shared by every tree that lists waist fit. The pant and
                ' skirt trees gate it with the same flag, while the jumpsuit, activewear and
                ' swimwear trees use the count alone.
                RootNode.Tag = "WaistFit"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.WaistFit > 0 Then
                    For i As Integer = 0 To udtCount.WaistFit - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.WaistFit(i).ToString)
                        ' With three WaistFit entries and udtStyleText.WaistFit equal to entry 1,
                        ' only the middle child gets image 2.
                        If udtStyleText.WaistFit = udtOptions.WaistFit(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.WaistFit(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The collar, sleeve and sleeve cuff branches each test only their own count. A sleeve
            ' cuff branch can therefore appear even when the sleeve count is 0.
            If udtCount.CollarStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Collar")
                RootNode.Tag = "CollarStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.CollarStyle > 0 Then
                    For i As Integer = 0 To udtCount.CollarStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.CollarStyle(i).ToString)
                        ' The current collar is found by comparing each entry with
                        ' udtStyleText.CollarStyle. Two equal entries would both be marked with
                        ' image 2.
                        If udtStyleText.CollarStyle = udtOptions.CollarStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.CollarStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The sleeve branch follows the collar branch. Its presence depends on SleeveStyle
            ' alone, and the sleeve length branch further down has a separate count and flag.
            If udtCount.SleeveStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve")
                RootNode.Tag = "SleeveStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveStyle > 0 Then
                    For i As Integer = 0 To udtCount.SleeveStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveStyle(i).ToString)
                        ' With four SleeveStyle entries and a match at entry 3, only the fourth
                        ' child gets image 2.
                        If udtStyleText.SleeveStyle = udtOptions.SleeveStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Sleeve cuff has no dependency on the sleeve branch above. Each is added purely on
            ' its own count.
            If udtCount.SleeveCuff > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve Cuff")
                RootNode.Tag = "SleeveCuff"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveCuff > 0 Then
                    For i As Integer = 0 To udtCount.SleeveCuff - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveCuff(i).ToString)
                        ' The current cuff is matched against udtStyleText.SleeveCuff.
                        If udtStyleText.SleeveCuff = udtOptions.SleeveCuff(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveCuff(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.SheathLenOption > 0 And udtShowOptions.SheathLenOption Then '8/i24/22  add show
                ' The plain "Length" label here is for SheathLenOption, and it also needs
                ' udtShowOptions.SheathLenOption.
                RootNode = tvStyleOptions.Nodes.Add("Length")
                ' The tag "SheathLenOption" is what distinguishes this length from the other
                ' length branches, whose labels name the part they measure.
                RootNode.Tag = "SheathLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SheathLenOption > 0 Then
                    For i As Integer = 0 To udtCount.SheathLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SheathLenOption(i).ToString)
                        ' With two SheathLenOption entries and udtStyleText.SheathLenOption
                        ' matching entry 1, the second child gets image 2.
                        If udtStyleText.SheathLenOption = udtOptions.SheathLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SheathLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.SleeveLenOption > 0 And udtShowOptions.SleeveLenOption Then '8/I24/22 
                ' Sleeve length needs both a nonzero count and udtShowOptions.SleeveLenOption.
                RootNode = tvStyleOptions.Nodes.Add("Sleeve Length")
                ' Sleeve length is tagged "SleeveLenOption". In the jumpsuit tree the same branch
                ' appears on its count alone.
                RootNode.Tag = "SleeveLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveLenOption > 0 Then
                    For i As Integer = 0 To udtCount.SleeveLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveLenOption(i).ToString)
                        ' The current sleeve length is compared with udtStyleText.SleeveLenOption.
                        ' A clear flag hides the branch even when this field holds a value.
                        If udtStyleText.SleeveLenOption = udtOptions.SleeveLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Peplum needs only its count here. The skirt and jumpsuit trees add the same
            ' "PeplumStyle" branch on the same test.
            If udtCount.PeplumStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Peplum")
                RootNode.Tag = "PeplumStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PeplumStyle > 0 Then
                    For i As Integer = 0 To udtCount.PeplumStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PeplumStyle(i).ToString)
                        ' With three PeplumStyle entries and a match at entry 0, only the first
                        ' child is marked.
                        If udtStyleText.PeplumStyle = udtOptions.PeplumStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PeplumStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.UPocket > 0 Then
                ' The upper and lower pocket branches are both labelled "Pocket". Only the tags
                ' "UPocket" and "LPocket" tell them apart.
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                ' The upper pocket is added before the lower one, so when both exist the "UPocket"
                ' branch is the higher of the two "Pocket" labels.
                RootNode.Tag = "UPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UPocket > 0 Then
                    For i As Integer = 0 To udtCount.UPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UPocket(i).ToString)
                        ' The current upper pocket is matched against udtStyleText.UPocket,
                        ' independently of the lower pocket.
                        If udtStyleText.UPocket = udtOptions.UPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LPocket > 0 Then
                ' The second "Pocket" branch, fed from LPocket and tagged "LPocket".
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                ' Because both pocket branches have the same label, any lookup by label text finds
                ' "UPocket" first when both exist.
                RootNode.Tag = "LPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LPocket > 0 Then
                    For i As Integer = 0 To udtCount.LPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LPocket(i).ToString)
                        ' The lower pocket's current value comes from udtStyleText.LPocket. The
                        ' two pocket branches can each mark their own current option at the same
                        ' time.
                        If udtStyleText.LPocket = udtOptions.LPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '9/9/06
            If udtCount.HemlineTreatment > 0 Then
                ' Hemline treatment options for this tree come from HemlineTreatment. The pant
                ' trees use PantsHemline under the same label.
                RootNode = tvStyleOptions.Nodes.Add("Hemline Treatment")
                ' Hemline treatment has no show flag in any tree. It appears whenever its count is
                ' above 0.
                RootNode.Tag = "HemlineTreatment"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.HemlineTreatment > 0 Then
                    For i As Integer = 0 To udtCount.HemlineTreatment - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.HemlineTreatment(i).ToString)
                        ' With two HemlineTreatment entries and udtStyleText.HemlineTreatment
                        ' equal to entry 1, the second child gets image 2.
                        If udtStyleText.HemlineTreatment = udtOptions.HemlineTreatment(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.HemlineTreatment(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '9/14/06
            If udtCount.HemlineSweep > 0 Then
                ' The sweep branch is added right after hemline treatment, and the two are tested
                ' independently, so either can appear alone.
                RootNode = tvStyleOptions.Nodes.Add("Hemline Sweep")
                RootNode.Tag = "HemlineSweep"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.HemlineSweep > 0 Then
                    For i As Integer = 0 To udtCount.HemlineSweep - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.HemlineSweep(i).ToString)
                        ' The current sweep is matched against udtStyleText.HemlineSweep.
                        If udtStyleText.HemlineSweep = udtOptions.HemlineSweep(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.HemlineSweep(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.FHemShape > 0 Then
                ' The options come from FHemShape, but the current value is compared with
                ' udtStyleText.HemShape, which has no F prefix.
                RootNode = tvStyleOptions.Nodes.Add("Hem Shape")
                RootNode.Tag = "FHemShape"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FHemShape > 0 Then
                    For i As Integer = 0 To udtCount.FHemShape - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FHemShape(i).ToString)
                        If udtStyleText.HemShape = udtOptions.FHemShape(i) Then
                            ' With two FHemShape entries and udtStyleText.HemShape matching entry
                            ' 0, the first child gets image 2. A HemShape value matching neither
                            ' entry leaves both children with image 1.
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FHemShape(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.SkirtWrapShape > 0 Then
                ' Tagged "SkirtWrapShape". The pant tree shows the same option list as "Skort
                ' Panel" with this same tag.
                RootNode = tvStyleOptions.Nodes.Add("Skirt Wrap Shape")
                RootNode.Tag = "SkirtWrapShape"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtWrapShape > 0 Then
                    For i As Integer = 0 To udtCount.SkirtWrapShape - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtWrapShape(i).ToString)
                        ' With three SkirtWrapShape entries and a match at entry 2, the last child
                        ' is marked with image 2.
                        If udtStyleText.SkirtWrapShape = udtOptions.SkirtWrapShape(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtWrapShape(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Skirt flounce needs only its own count. The skirt tree adds the same branch with the
            ' same tag.
            If udtCount.SkirtFlounce > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Skirt Flounce")
                RootNode.Tag = "SkirtFlounce"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtFlounce > 0 Then
                    For i As Integer = 0 To udtCount.SkirtFlounce - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtFlounce(i).ToString)
                        ' The current flounce is compared with udtStyleText.SkirtFlounce.
                        If udtStyleText.SkirtFlounce = udtOptions.SkirtFlounce(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtFlounce(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Midriff style appears in this tree and in the jumpsuit tree, each time on its count
            ' alone and with the tag "MidriffStyle".
            If udtCount.MidriffStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Midriff Style")
                RootNode.Tag = "MidriffStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.MidriffStyle > 0 Then
                    For i As Integer = 0 To udtCount.MidriffStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.MidriffStyle(i).ToString)
                        ' With two MidriffStyle entries and no match, both children get image 1.
                        If udtStyleText.MidriffStyle = udtOptions.MidriffStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.MidriffStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Kimono style is gated by its count alone here and in the jumpsuit tree.
            If udtCount.KimonoStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Kimono Style")
                RootNode.Tag = "KimonoStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.KimonoStyle > 0 Then
                    For i As Integer = 0 To udtCount.KimonoStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.KimonoStyle(i).ToString)
                        ' The current kimono style is matched against udtStyleText.KimonoStyle.
                        If udtStyleText.KimonoStyle = udtOptions.KimonoStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.KimonoStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.NumGores > 0 Then
                ' Gore counts are option values shown as text. The current one is found by
                ' equality with udtStyleText.NumGores.
                RootNode = tvStyleOptions.Nodes.Add("Num Gores")
                RootNode.Tag = "NumGores"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumGores > 0 Then
                    For i As Integer = 0 To udtCount.NumGores - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumGores(i).ToString)
                        ' With four NumGores entries and udtStyleText.NumGores equal to entry 3,
                        ' only the fourth child gets image 2.
                        If udtStyleText.NumGores = udtOptions.NumGores(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumGores(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tier count branch follows gores. The skirt tree lists the same two branches in
            ' the opposite order, with gores well before tiers.
            If udtCount.NumTiers > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Num Tiers")
                RootNode.Tag = "NumTiers"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumTiers > 0 Then
                    For i As Integer = 0 To udtCount.NumTiers - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumTiers(i).ToString)
                        ' The current tier count is matched against udtStyleText.NumTiers.
                        If udtStyleText.NumTiers = udtOptions.NumTiers(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumTiers(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.Pleats > 0 Then
                ' This branch has no inner count check. The loop runs no times at a count of 0,
                ' and the outer test already rules that out.
                RootNode = tvStyleOptions.Nodes.Add("Pleats")
                RootNode.Tag = "Pleats"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                ' With a Pleats count of 2, the loop reads entries 0 and 1 only. The bound is
                ' count minus one, so an entry 2 is never read even if the array holds one.
                For i As Integer = 0 To udtCount.Pleats - 1
                    Nodx = RootNode.Nodes.Add(udtOptions.Pleats(i).ToString)
                    ' The current pleat option is compared with udtStyleText.Pleats.
                    If udtStyleText.Pleats = udtOptions.Pleats(i) Then
                        Nodx.ImageIndex = 2
                    Else
                        Nodx.ImageIndex = 1
                    End If
                    Nodx.SelectedImageIndex = 2
                    Nodx.Tag = udtOptions.Pleats(i).ToString
                Next
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tree is made visible before the selection is set. If that selection line throws,
            ' the tree is still shown.
            tvStyleOptions.Visible = True
            ' Selects the first top-level branch. If no category had any options, there is no node
            ' 0. The access throws, and the Catch reports it while the tree shows empty.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            ' Reports the failure under this method's own name, so one shared handler can tell the
            ' tree builders apart.
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError receives the method name and the exception. Nothing after the Catch
            ' restores visibility, so a failure before the tree was shown leaves it hidden.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetStyleOptionsTree
    ''' <summary>
    ''' Builds the tree for pants. Unlike the other trees, the style branch here is always added,
    ''' whatever the LStyle count.
    ''' </summary>
    Friend Sub SetPantStyleTree()
        ' As in the other builders, one Try covers the whole build, so a failure in any branch
        ' ends the build there.
        Try

            tvStyleOptions.Visible = False
            ' Clear removes the previous garment's branches. Because this builder always re-adds
            ' the style branch, a successful run never leaves the tree with no nodes.
            tvStyleOptions.Nodes.Clear()

            ' This branch is added unconditionally, so node 0 always exists and the final
            ' selection cannot fail for lack of a node. With an LStyle count of 0, it shows as an
            ' empty "Style" branch.
            RootNode = tvStyleOptions.Nodes.Add("Style")
            ' Pants have no upper style branch at all, so UStyle options never appear in this
            ' tree. The single style branch is tagged with the lower list's name.
            RootNode.Tag = "LStyle"
            RootNode.ImageIndex = 0
            RootNode.SelectedImageIndex = 0
            ' A negative LStyle count also gives zero passes, because the loop's upper bound is
            ' then below its start of 0.
            For i As Integer = 0 To udtCount.LStyle - 1
                Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                ' The current pant style is matched against udtStyleText.LStyle, as in the skirt
                ' tree.
                If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                    Nodx.ImageIndex = 2
                Else
                    Nodx.ImageIndex = 1
                End If
                Nodx.SelectedImageIndex = 2
                Nodx.Tag = udtOptions.LStyle(i).ToString
            Next
            ' On a style branch with no children, expanding leaves just the bare branch.
            RootNode.ExpandAll()
            RootNode.EnsureVisible()

            If udtCount.LClosure > 0 Then
                ' Pants use the lower closure list, LClosure. The dress tree uses UClosure under
                ' the same "Closure" label.
                RootNode = tvStyleOptions.Nodes.Add("Closure")
                RootNode.Tag = "LClosure"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LClosure > 0 Then
                    For i As Integer = 0 To udtCount.LClosure - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LClosure(i).ToString)
                        ' With two LClosure entries and udtStyleText.LClosure equal to entry 0,
                        ' the first child gets image 2.
                        If udtStyleText.LClosure = udtOptions.LClosure(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LClosure(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LWaist > 0 Then
                ' The options come from LWaist, but the current value is compared with
                ' udtStyleText.LWaistline.
                RootNode = tvStyleOptions.Nodes.Add("Waistline")
                ' The tag uses the list name "LWaist" rather than the "LWaistline" field name used
                ' in the comparison below.
                RootNode.Tag = "LWaist"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LWaist > 0 Then
                    For i As Integer = 0 To udtCount.LWaist - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LWaist(i).ToString)
                        ' With three LWaist entries and udtStyleText.LWaistline equal to entry 1,
                        ' only the middle child gets image 2.
                        If udtStyleText.LWaistline = udtOptions.LWaist(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LWaist(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Crotch cut is listed only in the pant and jumpsuit trees. Here and there, it depends
            ' on its count alone.
            If udtCount.CrotchCut > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Crotch Cut")
                RootNode.Tag = "CrotchCut"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.CrotchCut > 0 Then
                    For i As Integer = 0 To udtCount.CrotchCut - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.CrotchCut(i).ToString)
                        ' The current crotch cut is matched against udtStyleText.CrotchCut.
                        If udtStyleText.CrotchCut = udtOptions.CrotchCut(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.CrotchCut(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Waist fit is shown only when udtShowOptions.WaistFit is set as well as having a
            ' nonzero count.
            If udtCount.WaistFit > 0 And udtShowOptions.WaistFit Then '8/I24/22 
                RootNode = tvStyleOptions.Nodes.Add("Waist Fit")
                RootNode.Tag = "WaistFit"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.WaistFit > 0 Then
                    For i As Integer = 0 To udtCount.WaistFit - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.WaistFit(i).ToString)
                        ' With two WaistFit entries and a match at entry 1, the second child gets
                        ' image 2.
                        If udtStyleText.WaistFit = udtOptions.WaistFit(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.WaistFit(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If (udtCount.NumFWaistDarts > 0) And (udtShowOptions.FWaistDarts) Then
                ' Only the style named exactly "P1103-W" labels this branch "Num Front Pleats".
                ' All other styles see "Num Front Darts". The tag stays "NumFWaistDarts" either
                ' way, so anything reading the tag treats both the same.
                Select Case udtStyle.StyleName
                    ' The style name is compared as exact text. Any other name falls to Case Else,
                    ' and only one of the two Add calls runs.
                    Case "P1103-W"
                        RootNode = tvStyleOptions.Nodes.Add("Num Front Pleats")
                    Case Else
                        RootNode = tvStyleOptions.Nodes.Add("Num Front Darts")
                End Select
                ' Both labels lead here, so the rest of the branch, including its tag and
                ' children, is identical for either label.
                RootNode.Tag = "NumFWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumFWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumFWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumFWaistDarts(i).ToString)
                        ' With three NumFWaistDarts entries and udtStyleText.NumFWaistDarts equal
                        ' to entry 2, only the last child is marked.
                        If udtStyleText.NumFWaistDarts = udtOptions.NumFWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumFWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If (udtCount.NumBWaistDarts > 0) And (udtShowOptions.BWaistDarts) Then
                ' Shown only when udtShowOptions.BWaistDarts is set. The loop has no inner guard,
                ' which is harmless because the outer test requires a count above 0.
                RootNode = tvStyleOptions.Nodes.Add("Num Back Darts")
                ' The label says "Num Back Darts", but the tag "NumBWaistDarts" matches the one
                ' the dress and skirt trees give their "Num Back Waist Darts" branch.
                RootNode.Tag = "NumBWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                For i As Integer = 0 To udtCount.NumBWaistDarts - 1
                    Nodx = RootNode.Nodes.Add(udtOptions.NumBWaistDarts(i).ToString)
                    ' The current back count is compared with udtStyleText.NumBWaistDarts.
                    If udtStyleText.NumBWaistDarts = udtOptions.NumBWaistDarts(i) Then
                        Nodx.ImageIndex = 2
                    Else
                        Nodx.ImageIndex = 1
                    End If
                    Nodx.SelectedImageIndex = 2
                    Nodx.Tag = udtOptions.NumBWaistDarts(i).ToString
                Next
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Waist Darts")
                RootNode.Tag = "LDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                ' With an LDarts count of 3, entries 0 to 2 become children in order. The outer
                ' test already guarantees at least one pass.
                For i As Integer = 0 To udtCount.LDarts - 1
                    Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                    ' The current waist dart option comes from udtStyleText.LDarts.
                    If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                        Nodx.ImageIndex = 2
                    Else
                        Nodx.ImageIndex = 1
                    End If
                    Nodx.SelectedImageIndex = 2
                    Nodx.Tag = udtOptions.LDarts(i).ToString
                Next
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.UPocket > 0 Then
                ' Pants can still show upper and lower pocket branches, both labelled "Pocket" and
                ' told apart by tag.
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                ' The upper pocket list can appear on pants as well. The tag "UPocket" is the same
                ' as in the dress tree.
                RootNode.Tag = "UPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UPocket > 0 Then
                    For i As Integer = 0 To udtCount.UPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UPocket(i).ToString)
                        ' The current upper pocket is matched against udtStyleText.UPocket.
                        If udtStyleText.UPocket = udtOptions.UPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LPocket > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                RootNode.Tag = "LPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LPocket > 0 Then
                    For i As Integer = 0 To udtCount.LPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LPocket(i).ToString)
                        ' With two LPocket entries and udtStyleText.LPocket equal to entry 0, the
                        ' first child gets image 2.
                        If udtStyleText.LPocket = udtOptions.LPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '4/9/10
            If udtCount.LegCut > 0 And udtShowOptions.PantLegCut Then
                ' The leg-cut branch needs udtShowOptions.PantLegCut. That flag name differs from
                ' both the LegCut count and the tag.
                RootNode = tvStyleOptions.Nodes.Add("Pant Leg Cut")
                RootNode.Tag = "LegCut"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LegCut > 0 Then
                    For i As Integer = 0 To udtCount.LegCut - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LegCut(i).ToString)
                        ' With three LegCut entries and a match at entry 1, only the middle child
                        ' gets image 2.
                        If udtStyleText.LegCut = udtOptions.LegCut(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LegCut(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.PantLenOption > 0 And udtShowOptions.PantLenOption Then '8/I24/22 
                ' Pant length needs both a nonzero count and udtShowOptions.PantLenOption.
                RootNode = tvStyleOptions.Nodes.Add("Pant Length")
                ' The tag "PantLenOption" is shared with the jumpsuit and activewear trees, which
                ' list pant length on its count alone.
                RootNode.Tag = "PantLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PantLenOption > 0 Then
                    For i As Integer = 0 To udtCount.PantLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PantLenOption(i).ToString)
                        ' The current pant length is compared with udtStyleText.PantLenOption.
                        If udtStyleText.PantLenOption = udtOptions.PantLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PantLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '06/25/2021 
            If udtCount.PantsHemline > 0 Then
                ' Labelled "Hemline Treatment" like the dress and skirt trees, but fed from
                ' PantsHemline and tagged "PantsHemline". Code keyed on the tag will not treat it
                ' as HemlineTreatment.
                RootNode = tvStyleOptions.Nodes.Add("Hemline Treatment")
                RootNode.Tag = "PantsHemline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PantsHemline > 0 Then
                    For i As Integer = 0 To udtCount.PantsHemline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PantsHemline(i).ToString)
                        ' With two PantsHemline entries and udtStyleText.PantsHemline equal to
                        ' entry 1, the second child is marked.
                        If udtStyleText.PantsHemline = udtOptions.PantsHemline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PantsHemline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '09/07/2021 
            If udtCount.SkirtWrapShape > 0 Then
                ' Shows the SkirtWrapShape options under the label "Skort Panel". The tag is still
                ' "SkirtWrapShape", the same as the skirt's wrap-shape branch.
                RootNode = tvStyleOptions.Nodes.Add("Skort Panel")
                RootNode.Tag = "SkirtWrapShape"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtWrapShape > 0 Then
                    For i As Integer = 0 To udtCount.SkirtWrapShape - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtWrapShape(i).ToString)
                        ' The current skort panel is found through udtStyleText.SkirtWrapShape,
                        ' the same field the skirt tree uses for "Skirt Wrap Shape".
                        If udtStyleText.SkirtWrapShape = udtOptions.SkirtWrapShape(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtWrapShape(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tree is shown only after every branch test has run. The style branch is node 0
            ' and is the one selected next.
            tvStyleOptions.Visible = True
            ' The style branch is always added, so node 0 exists here.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The pant builder's name is passed with the exception, in the same way as the other
            ' builders.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetPantStyleTree
    ''' <summary>
    ''' Builds the tree for skirts. Every branch depends on its own count, so a skirt with no
    ''' options at all leaves the tree empty.
    ''' </summary>
    Friend Sub SetSkirtStyleTree()
        ' One Try covers the whole skirt build. Branches added before a failure remain, and the
        ' later ones are skipped.
        Try

            tvStyleOptions.Visible = False
            tvStyleOptions.Nodes.Clear()

            If udtCount.LStyle > 0 Then
                ' Skirts label the lower style plain "Style", with tag "LStyle".
                RootNode = tvStyleOptions.Nodes.Add("Style")
                ' There is no upper style branch in this tree, so this branch, when present, is
                ' always node 0.
                RootNode.Tag = "LStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LStyle > 0 Then
                    For i As Integer = 0 To udtCount.LStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                        ' With two LStyle entries and udtStyleText.LStyle equal to entry 1, the
                        ' second child gets image 2.
                        If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Skirts use the lower closure list, as pants do, tagged "LClosure".
            If udtCount.LClosure > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Closure")
                RootNode.Tag = "LClosure"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LClosure > 0 Then
                    For i As Integer = 0 To udtCount.LClosure - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LClosure(i).ToString)
                        ' The current skirt closure is matched against udtStyleText.LClosure.
                        If udtStyleText.LClosure = udtOptions.LClosure(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LClosure(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LWaist > 0 Then
                ' As in the pant tree, the options come from LWaist, but the match is against
                ' udtStyleText.LWaistline.
                RootNode = tvStyleOptions.Nodes.Add("Waistline")
                ' The tag keeps the list name "LWaist", as in the pant tree.
                RootNode.Tag = "LWaist"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LWaist > 0 Then
                    For i As Integer = 0 To udtCount.LWaist - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LWaist(i).ToString)
                        ' With three LWaist entries and no entry equal to udtStyleText.LWaistline,
                        ' all three children show image 1.
                        If udtStyleText.LWaistline = udtOptions.LWaist(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LWaist(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Waist fit needs udtShowOptions.WaistFit as well as having a nonzero count.
            If udtCount.WaistFit > 0 And udtShowOptions.WaistFit Then '8/I24/22 
                RootNode = tvStyleOptions.Nodes.Add("Waist Fit")
                RootNode.Tag = "WaistFit"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.WaistFit > 0 Then
                    For i As Integer = 0 To udtCount.WaistFit - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.WaistFit(i).ToString)
                        ' The current waist fit is matched against udtStyleText.WaistFit.
                        If udtStyleText.WaistFit = udtOptions.WaistFit(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.WaistFit(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '9/9/03
            If udtCount.LYoke > 0 Then
                ' The skirt yoke uses LYoke and the tag "LYoke", while sharing the "Yoke Style"
                ' label with the upper yoke.
                RootNode = tvStyleOptions.Nodes.Add("Yoke Style")
                ' The skirt tree has only the lower yoke. The upper yoke branch appears only in
                ' the dress tree.
                RootNode.Tag = "LYoke"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LYoke > 0 Then
                    For i As Integer = 0 To udtCount.LYoke - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LYoke(i).ToString)
                        ' With two LYoke entries and a match at entry 0, only the first child is
                        ' marked.
                        If udtStyleText.LYoke = udtOptions.LYoke(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LYoke(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Front waist darts need udtShowOptions.FWaistDarts as well as having a nonzero count.
            If (udtCount.NumFWaistDarts > 0) And (udtShowOptions.FWaistDarts) Then
                RootNode = tvStyleOptions.Nodes.Add("Num Front Waist Darts")
                RootNode.Tag = "NumFWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumFWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumFWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumFWaistDarts(i).ToString)
                        ' The current front count is compared with udtStyleText.NumFWaistDarts.
                        If udtStyleText.NumFWaistDarts = udtOptions.NumFWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumFWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Back waist darts need udtShowOptions.BWaistDarts as well as having a nonzero count.
            If (udtCount.NumBWaistDarts > 0) And (udtShowOptions.BWaistDarts) Then
                RootNode = tvStyleOptions.Nodes.Add("Num Back Waist Darts")
                RootNode.Tag = "NumBWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumBWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumBWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumBWaistDarts(i).ToString)
                        ' With two NumBWaistDarts entries and udtStyleText.NumBWaistDarts equal to
                        ' entry 1, the second child gets image 2.
                        If udtStyleText.NumBWaistDarts = udtOptions.NumBWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumBWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' "Waist Darts" here is the LDarts list, added after the two count branches, as in the
            ' dress tree.
            If udtCount.LDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Waist Darts")
                RootNode.Tag = "LDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LDarts > 0 Then
                    For i As Integer = 0 To udtCount.LDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                        ' The current waist dart option is matched against udtStyleText.LDarts.
                        If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' In the skirt tree, gores come before wrap shape, peplum, flounce and tiers. The
            ' dress tree lists gores near its end.
            If udtCount.NumGores > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Num Gores")
                RootNode.Tag = "NumGores"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumGores > 0 Then
                    For i As Integer = 0 To udtCount.NumGores - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumGores(i).ToString)
                        ' With five NumGores entries and a match at entry 2, only the third child
                        ' gets image 2.
                        If udtStyleText.NumGores = udtOptions.NumGores(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumGores(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tag "SkirtWrapShape" is shared with the dress tree and with the pant tree's
            ' "Skort Panel" branch.
            If udtCount.SkirtWrapShape > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Skirt Wrap Shape")
                RootNode.Tag = "SkirtWrapShape"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtWrapShape > 0 Then
                    For i As Integer = 0 To udtCount.SkirtWrapShape - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtWrapShape(i).ToString)
                        ' The current wrap shape is compared with udtStyleText.SkirtWrapShape.
                        If udtStyleText.SkirtWrapShape = udtOptions.SkirtWrapShape(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtWrapShape(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Peplum needs only its count, as in the dress and jumpsuit trees.
            If udtCount.PeplumStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Peplum")
                RootNode.Tag = "PeplumStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PeplumStyle > 0 Then
                    For i As Integer = 0 To udtCount.PeplumStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PeplumStyle(i).ToString)
                        ' With two PeplumStyle entries and no match, both children keep image 1.
                        If udtStyleText.PeplumStyle = udtOptions.PeplumStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PeplumStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Flounce is tested independently of tiers, which follow it.
            If udtCount.SkirtFlounce > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Skirt Flounce")
                RootNode.Tag = "SkirtFlounce"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtFlounce > 0 Then
                    For i As Integer = 0 To udtCount.SkirtFlounce - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtFlounce(i).ToString)
                        ' The current flounce is matched against udtStyleText.SkirtFlounce.
                        If udtStyleText.SkirtFlounce = udtOptions.SkirtFlounce(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtFlounce(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tier count branch comes after flounce in this tree.
            If udtCount.NumTiers > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Num Tiers")
                RootNode.Tag = "NumTiers"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumTiers > 0 Then
                    For i As Integer = 0 To udtCount.NumTiers - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumTiers(i).ToString)
                        ' With three NumTiers entries and udtStyleText.NumTiers equal to entry 0,
                        ' the first child is marked.
                        If udtStyleText.NumTiers = udtOptions.NumTiers(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumTiers(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '9/9/06
            If udtCount.HemlineTreatment > 0 Then
                ' Hemline treatment in the skirt tree uses the HemlineTreatment list, not the
                ' PantsHemline list that the pant and jumpsuit trees show under this label.
                RootNode = tvStyleOptions.Nodes.Add("Hemline Treatment")
                RootNode.Tag = "HemlineTreatment"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.HemlineTreatment > 0 Then
                    For i As Integer = 0 To udtCount.HemlineTreatment - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.HemlineTreatment(i).ToString)
                        ' The current treatment is compared with udtStyleText.HemlineTreatment.
                        If udtStyleText.HemlineTreatment = udtOptions.HemlineTreatment(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.HemlineTreatment(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.HemlineSweep > 0 Then
                ' The sweep branch follows treatment and has its own test.
                RootNode = tvStyleOptions.Nodes.Add("Hemline Sweep")
                RootNode.Tag = "HemlineSweep"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.HemlineSweep > 0 Then
                    For i As Integer = 0 To udtCount.HemlineSweep - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.HemlineSweep(i).ToString)
                        ' With two HemlineSweep entries and a match at entry 1, the second child
                        ' gets image 2.
                        If udtStyleText.HemlineSweep = udtOptions.HemlineSweep(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.HemlineSweep(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.FHemShape > 0 Then
                ' Options come from FHemShape, and the current value is compared with
                ' udtStyleText.HemShape.
                RootNode = tvStyleOptions.Nodes.Add("Hem Shape")
                ' The tag is the list name "FHemShape", while the compared field below is
                ' HemShape.
                RootNode.Tag = "FHemShape"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FHemShape > 0 Then
                    For i As Integer = 0 To udtCount.FHemShape - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FHemShape(i).ToString)
                        ' With three FHemShape entries and udtStyleText.HemShape equal to entry 2,
                        ' only the last child is marked.
                        If udtStyleText.HemShape = udtOptions.FHemShape(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FHemShape(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Both pocket lists can appear in a skirt. The upper one is added first.
            If udtCount.UPocket > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                RootNode.Tag = "UPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UPocket > 0 Then
                    For i As Integer = 0 To udtCount.UPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UPocket(i).ToString)
                        ' The current upper pocket is matched against udtStyleText.UPocket.
                        If udtStyleText.UPocket = udtOptions.UPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The second "Pocket" branch, from the lower list, sits below the upper one whenever
            ' both exist.
            If udtCount.LPocket > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                RootNode.Tag = "LPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LPocket > 0 Then
                    For i As Integer = 0 To udtCount.LPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LPocket(i).ToString)
                        ' With two LPocket entries and a match at entry 0, the first child gets
                        ' image 2.
                        If udtStyleText.LPocket = udtOptions.LPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If
            ' Skirt length needs udtShowOptions.SkirtLenOption as well as having a nonzero count.
            If udtCount.SkirtLenOption > 0 And udtShowOptions.SkirtLenOption Then '8/I24/22 
                RootNode = tvStyleOptions.Nodes.Add("Skirt Length")
                RootNode.Tag = "SkirtLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtLenOption > 0 Then
                    For i As Integer = 0 To udtCount.SkirtLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtLenOption(i).ToString)
                        ' The current skirt length is compared with udtStyleText.SkirtLenOption.
                        If udtStyleText.SkirtLenOption = udtOptions.SkirtLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Pleats are the last skirt branch. They need only a nonzero count.
            If udtCount.Pleats > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pleats")
                RootNode.Tag = "Pleats"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.Pleats > 0 Then
                    For i As Integer = 0 To udtCount.Pleats - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.Pleats(i).ToString)
                        ' With two Pleats entries and udtStyleText.Pleats equal to entry 1, the
                        ' second child gets image 2.
                        If udtStyleText.Pleats = udtOptions.Pleats(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.Pleats(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Visibility is restored after all branch tests, even when none of them added a
            ' branch.
            tvStyleOptions.Visible = True
            ' If every count was 0, there is no node 0. The access throws into the Catch after the
            ' tree is already visible.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The skirt builder's own name is passed to GeneralError with the exception.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetSkirtStyleTree
    ''' <summary>
    ''' Builds the tree for jumpsuits, with bodice and pant categories. None of the branches here
    ''' check udtShowOptions. Each is shown whenever its count is above 0, including the categories
    ''' that the dress, pant and skirt trees gate with a flag.
    ''' </summary>
    Friend Sub SetJumpsuitStyleTree()
        ' One Try covers the jumpsuit build, so an exception ends it at the failing branch.
        Try

            tvStyleOptions.Visible = False
            tvStyleOptions.Nodes.Clear()

            If udtCount.UStyle > 0 Then
                ' Jumpsuits always label the upper style "Bodice Style", whatever the garment
                ' type.
                RootNode = tvStyleOptions.Nodes.Add("Bodice Style")
                ' The tag "UStyle" is the same as in the dress tree, although the label here is
                ' fixed.
                RootNode.Tag = "UStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UStyle > 0 Then
                    For i As Integer = 0 To udtCount.UStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UStyle(i).ToString)
                        ' As in the dress tree, the current upper style is found by matching
                        ' udtStyle.StyleName, not a udtStyleText field.
                        If udtStyle.StyleName = udtOptions.UStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LStyle > 0 Then
                ' The lower style is labelled "Pant Style", with tag "LStyle".
                RootNode = tvStyleOptions.Nodes.Add("Pant Style")
                ' The jumpsuit's lower style takes a pant label, while the dress tree's lower
                ' style can read "Skirt Style".
                RootNode.Tag = "LStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LStyle > 0 Then
                    For i As Integer = 0 To udtCount.LStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                        ' With two LStyle entries and udtStyleText.LStyle equal to entry 0, the
                        ' first child is marked.
                        If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Front and back neck follow the two style branches, as in the dress tree.
            If udtCount.FNeckline > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Front Neck")
                RootNode.Tag = "FNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FNeckline > 0 Then
                    For i As Integer = 0 To udtCount.FNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FNeckline(i).ToString)
                        ' The current front neckline is compared with udtStyleText.FNeckline.
                        If udtStyleText.FNeckline = udtOptions.FNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The back neck branch depends only on the BNeckline count.
            If udtCount.BNeckline > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Back Neck")
                RootNode.Tag = "BNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BNeckline > 0 Then
                    For i As Integer = 0 To udtCount.BNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BNeckline(i).ToString)
                        ' With three BNeckline entries and a match at entry 2, only the last child
                        ' gets image 2.
                        If udtStyleText.BNeckline = udtOptions.BNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The jumpsuit uses the upper closure list, tagged "UClosure".
            If udtCount.UClosure > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Closure")
                RootNode.Tag = "UClosure"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UClosure > 0 Then
                    For i As Integer = 0 To udtCount.UClosure - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UClosure(i).ToString)
                        ' The current closure is matched against udtStyleText.UClosure.
                        If udtStyleText.UClosure = udtOptions.UClosure(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UClosure(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.ULength > 0 Then
                ' Bodice length is shown on count alone here. The dress tree also requires
                ' udtShowOptions.ULength.
                RootNode = tvStyleOptions.Nodes.Add("Bodice Length")
                ' With udtShowOptions.ULength False and a ULength count of 2, this tree still
                ' lists both length options, while the dress tree would list none.
                RootNode.Tag = "ULength"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.ULength > 0 Then
                    For i As Integer = 0 To udtCount.ULength - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.ULength(i).ToString)
                        ' The current bodice length is compared with udtStyleText.ULength.
                        If udtStyleText.ULength = udtOptions.ULength(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.ULength(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The front darts branch depends on its count alone, as in the dress tree.
            If udtCount.FDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Front Darts")
                RootNode.Tag = "FDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FDarts > 0 Then
                    For i As Integer = 0 To udtCount.FDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FDarts(i).ToString)
                        ' With two FDarts entries and udtStyleText.FDarts equal to entry 1, the
                        ' second child gets image 2.
                        If udtStyleText.FDarts = udtOptions.FDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Back darts have their own count test.
            If udtCount.BDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Back Darts")
                RootNode.Tag = "BDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BDarts > 0 Then
                    For i As Integer = 0 To udtCount.BDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BDarts(i).ToString)
                        ' The current back dart option is matched against udtStyleText.BDarts.
                        If udtStyleText.BDarts = udtOptions.BDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '7/23/07 all blocks
            If udtCount.NumFTorsoDarts > 0 Then
                ' The torso and waist dart counts below are shown on count alone, with no show
                ' flag.
                RootNode = tvStyleOptions.Nodes.Add("Num Front Torso Darts")
                ' With a NumFTorsoDarts count of 2 and udtShowOptions.FTorsoDarts False, this
                ' branch still appears here, while the dress tree would omit it.
                RootNode.Tag = "NumFTorsoDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumFTorsoDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumFTorsoDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumFTorsoDarts(i).ToString)
                        ' The current front torso count is compared with
                        ' udtStyleText.NumFTorsoDarts.
                        If udtStyleText.NumFTorsoDarts = udtOptions.NumFTorsoDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumFTorsoDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The back torso count branch is likewise shown on its count alone.
            If udtCount.NumBTorsoDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Num Back Torso Darts")
                RootNode.Tag = "NumBTorsoDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumBTorsoDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumBTorsoDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumBTorsoDarts(i).ToString)
                        ' With three NumBTorsoDarts entries and a match at entry 0, the first
                        ' child is marked.
                        If udtStyleText.NumBTorsoDarts = udtOptions.NumBTorsoDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumBTorsoDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The jumpsuit always uses the label "Num Front Waist Darts". The pant tree's switch
            ' to "Num Front Pleats" for one style name does not apply here.
            If udtCount.NumFWaistDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Num Front Waist Darts")
                RootNode.Tag = "NumFWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumFWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumFWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumFWaistDarts(i).ToString)
                        ' The current front waist count is matched against
                        ' udtStyleText.NumFWaistDarts.
                        If udtStyleText.NumFWaistDarts = udtOptions.NumFWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumFWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The back waist count branch shows on its count alone.
            If udtCount.NumBWaistDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Num Back Waist Darts")
                RootNode.Tag = "NumBWaistDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumBWaistDarts > 0 Then
                    For i As Integer = 0 To udtCount.NumBWaistDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumBWaistDarts(i).ToString)
                        ' With two NumBWaistDarts entries and udtStyleText.NumBWaistDarts equal to
                        ' entry 1, the second child gets image 2.
                        If udtStyleText.NumBWaistDarts = udtOptions.NumBWaistDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumBWaistDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' "Waist Darts" is again the LDarts list, tagged "LDarts".
            If udtCount.LDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Waist Darts")
                RootNode.Tag = "LDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LDarts > 0 Then
                    For i As Integer = 0 To udtCount.LDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                        ' The current waist dart option is matched against udtStyleText.LDarts.
                        If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Crotch cut appears here as in the pant tree, on its count alone.
            If udtCount.CrotchCut > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Crotch Cut")
                RootNode.Tag = "CrotchCut"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.CrotchCut > 0 Then
                    For i As Integer = 0 To udtCount.CrotchCut - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.CrotchCut(i).ToString)
                        ' With two CrotchCut entries and no match, both children keep image 1.
                        If udtStyleText.CrotchCut = udtOptions.CrotchCut(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.CrotchCut(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.WaistFit > 0 Then
                ' Waist fit is shown on count alone here.
                RootNode = tvStyleOptions.Nodes.Add("Waist Fit")
                ' The tag is the same "WaistFit" that the flag-gated trees use.
                RootNode.Tag = "WaistFit"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.WaistFit > 0 Then
                    For i As Integer = 0 To udtCount.WaistFit - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.WaistFit(i).ToString)
                        ' The current waist fit is compared with udtStyleText.WaistFit.
                        If udtStyleText.WaistFit = udtOptions.WaistFit(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.WaistFit(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Collar, sleeve and sleeve cuff follow in the same order as in the dress tree.
            If udtCount.CollarStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Collar")
                RootNode.Tag = "CollarStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.CollarStyle > 0 Then
                    For i As Integer = 0 To udtCount.CollarStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.CollarStyle(i).ToString)
                        ' With three CollarStyle entries and a match at entry 1, only the middle
                        ' child is marked.
                        If udtStyleText.CollarStyle = udtOptions.CollarStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.CollarStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The sleeve branch depends only on the SleeveStyle count.
            If udtCount.SleeveStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve")
                RootNode.Tag = "SleeveStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveStyle > 0 Then
                    For i As Integer = 0 To udtCount.SleeveStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveStyle(i).ToString)
                        ' The current sleeve is matched against udtStyleText.SleeveStyle.
                        If udtStyleText.SleeveStyle = udtOptions.SleeveStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The cuff branch has its own count test, independent of the sleeve branch.
            If udtCount.SleeveCuff > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve Cuff")
                RootNode.Tag = "SleeveCuff"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveCuff > 0 Then
                    For i As Integer = 0 To udtCount.SleeveCuff - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveCuff(i).ToString)
                        ' With two SleeveCuff entries and udtStyleText.SleeveCuff equal to entry
                        ' 0, the first child gets image 2.
                        If udtStyleText.SleeveCuff = udtOptions.SleeveCuff(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveCuff(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.SkirtLenOption > 0 Then
                ' Skirt, pant and sleeve lengths are each shown on count alone in this tree.
                RootNode = tvStyleOptions.Nodes.Add("Skirt Length")
                ' The tag "SkirtLenOption" matches the skirt tree's flag-gated branch.
                RootNode.Tag = "SkirtLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SkirtLenOption > 0 Then
                    For i As Integer = 0 To udtCount.SkirtLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SkirtLenOption(i).ToString)
                        ' The current skirt length is compared with udtStyleText.SkirtLenOption.
                        If udtStyleText.SkirtLenOption = udtOptions.SkirtLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SkirtLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Pant length needs only a nonzero count in this tree.
            If udtCount.PantLenOption > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pant Length")
                RootNode.Tag = "PantLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PantLenOption > 0 Then
                    For i As Integer = 0 To udtCount.PantLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PantLenOption(i).ToString)
                        ' With two PantLenOption entries and a match at entry 1, the second child
                        ' is marked.
                        If udtStyleText.PantLenOption = udtOptions.PantLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PantLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Sleeve length is shown here without checking udtShowOptions.SleeveLenOption.
            If udtCount.SleeveLenOption > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve Length")
                RootNode.Tag = "SleeveLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveLenOption > 0 Then
                    For i As Integer = 0 To udtCount.SleeveLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveLenOption(i).ToString)
                        ' The current sleeve length is matched against
                        ' udtStyleText.SleeveLenOption.
                        If udtStyleText.SleeveLenOption = udtOptions.SleeveLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Peplum follows the three length branches in this tree.
            If udtCount.PeplumStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Peplum")
                RootNode.Tag = "PeplumStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PeplumStyle > 0 Then
                    For i As Integer = 0 To udtCount.PeplumStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PeplumStyle(i).ToString)
                        ' With two PeplumStyle entries and udtStyleText.PeplumStyle equal to entry
                        ' 0, the first child gets image 2.
                        If udtStyleText.PeplumStyle = udtOptions.PeplumStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PeplumStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The upper pocket branch comes before the lower one, and both are labelled "Pocket".
            If udtCount.UPocket > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                RootNode.Tag = "UPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UPocket > 0 Then
                    For i As Integer = 0 To udtCount.UPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UPocket(i).ToString)
                        ' The current upper pocket is compared with udtStyleText.UPocket.
                        If udtStyleText.UPocket = udtOptions.UPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The lower pocket branch has its own count test and is tagged "LPocket".
            If udtCount.LPocket > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                RootNode.Tag = "LPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LPocket > 0 Then
                    For i As Integer = 0 To udtCount.LPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LPocket(i).ToString)
                        ' With three LPocket entries and no match, all three children keep image
                        ' 1.
                        If udtStyleText.LPocket = udtOptions.LPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.PantsHemline > 0 Then
                ' Uses PantsHemline, with tag "PantsHemline", under the "Hemline Treatment" label.
                RootNode = tvStyleOptions.Nodes.Add("Hemline Treatment")
                ' The tag "PantsHemline" is the pant tree's, not the "HemlineTreatment" tag used
                ' by the dress, skirt and activewear trees under the same label.
                RootNode.Tag = "PantsHemline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PantsHemline > 0 Then
                    For i As Integer = 0 To udtCount.PantsHemline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PantsHemline(i).ToString)
                        ' The current hemline is matched against udtStyleText.PantsHemline.
                        If udtStyleText.PantsHemline = udtOptions.PantsHemline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PantsHemline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LegCut > 0 Then
                ' Leg cut is shown on count alone. Its tag matches the pant tree's tag, "LegCut".
                RootNode = tvStyleOptions.Nodes.Add("Pant Legt Cut")
                ' Any code that looks this branch up by tag finds it the same way as in the pant
                ' tree.
                RootNode.Tag = "LegCut"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LegCut > 0 Then
                    For i As Integer = 0 To udtCount.LegCut - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LegCut(i).ToString)
                        ' With two LegCut entries and udtStyleText.LegCut equal to entry 1, the
                        ' second child is marked.
                        If udtStyleText.LegCut = udtOptions.LegCut(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LegCut(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Midriff style appears near the end of this tree. The dress tree lists it after the
            ' hemline branches.
            If udtCount.MidriffStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Midriff Style")
                RootNode.Tag = "MidriffStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.MidriffStyle > 0 Then
                    For i As Integer = 0 To udtCount.MidriffStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.MidriffStyle(i).ToString)
                        ' The current midriff style is compared with udtStyleText.MidriffStyle.
                        If udtStyleText.MidriffStyle = udtOptions.MidriffStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.MidriffStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Kimono style is the last jumpsuit branch.
            If udtCount.KimonoStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Kimono Style")
                RootNode.Tag = "KimonoStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.KimonoStyle > 0 Then
                    For i As Integer = 0 To udtCount.KimonoStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.KimonoStyle(i).ToString)
                        ' With two KimonoStyle entries and a match at entry 0, only the first
                        ' child gets image 2.
                        If udtStyleText.KimonoStyle = udtOptions.KimonoStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.KimonoStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Visibility is restored once the last branch test has run.
            tvStyleOptions.Visible = True
            ' If no category had options, selecting node 0 throws, and the Catch reports it.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The jumpsuit builder's name goes to GeneralError with the exception.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetJumpsuitStyleTree
    ''' <summary>
    ''' Builds the tree for activewear. It has a leotard-based bodice category, and the LStyle label
    ''' depends on the chosen style.
    ''' </summary>
    Friend Sub SetActivewearStyleTree()
        ' One Try covers the activewear build. A failure stops the remaining branches and leaves
        ' the earlier ones in place.
        Try
            tvStyleOptions.Visible = False
            tvStyleOptions.Nodes.Clear()

            If udtCount.UStyle > 0 Then
                ' The first branch holds the overall style, matched against udtStyle.StyleName.
                RootNode = tvStyleOptions.Nodes.Add("Style")
                ' The overall style branch keeps the "UStyle" tag used by every tree that lists
                ' the upper style.
                RootNode.Tag = "UStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UStyle > 0 Then
                    For i As Integer = 0 To udtCount.UStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UStyle(i).ToString)
                        If udtStyle.StyleName = udtOptions.UStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LeotardStyle > 0 Then
                ' The LeotardStyle list is shown under the "Bodice Style" label, with tag
                ' "LeotardStyle".
                RootNode = tvStyleOptions.Nodes.Add("Bodice Style")
                ' The leotard list appears only in this tree, and its tag "LeotardStyle" differs
                ' from the "UStyle" tag that "Bodice Style" carries in the jumpsuit tree.
                RootNode.Tag = "LeotardStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LeotardStyle > 0 Then
                    For i As Integer = 0 To udtCount.LeotardStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LeotardStyle(i).ToString)
                        ' With two LeotardStyle entries and udtStyleText.LeotardStyle equal to
                        ' entry 1, the second child gets image 2.
                        If udtStyleText.LeotardStyle = udtOptions.LeotardStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LeotardStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LStyle > 0 Then
                ' The label comes from the current style name: "Leotard" gives "Skirt Style", and
                ' "Bodysuit" gives "Pant Style". The match is on the exact text.
                Select Case udtStyle.StyleName
                    ' Select Case runs only the first matching case, so exactly one of the three
                    ' Add calls creates this branch.
                    Case Is = "Leotard"
                        RootNode = tvStyleOptions.Nodes.Add("Skirt Style")
                    Case Is = "Bodysuit"
                        RootNode = tvStyleOptions.Nodes.Add("Pant Style")
                    Case Else
                        RootNode = tvStyleOptions.Nodes.Add("Style")
                End Select

                ' All three possible labels share the tag "LStyle", so code keyed on the tag
                ' treats them alike.
                RootNode.Tag = "LStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LStyle > 0 Then
                    For i As Integer = 0 To udtCount.LStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                        ' The current lower style is compared with udtStyleText.LStyle, whatever
                        ' the label chosen above.
                        If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The neck branches follow the three style branches here.
            If udtCount.FNeckline > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Front Neck")
                RootNode.Tag = "FNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FNeckline > 0 Then
                    For i As Integer = 0 To udtCount.FNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FNeckline(i).ToString)
                        ' With three FNeckline entries and a match at entry 2, only the last child
                        ' is marked.
                        If udtStyleText.FNeckline = udtOptions.FNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The back neck branch keeps the label "Back Neck" here. The swimwear tree shows the
            ' same list as "Back Style".
            If udtCount.BNeckline > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Back Neck")
                RootNode.Tag = "BNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BNeckline > 0 Then
                    For i As Integer = 0 To udtCount.BNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BNeckline(i).ToString)
                        ' The current back neckline is matched against udtStyleText.BNeckline.
                        If udtStyleText.BNeckline = udtOptions.BNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The upper closure list is used, tagged "UClosure".
            If udtCount.UClosure > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Closure")
                RootNode.Tag = "UClosure"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UClosure > 0 Then
                    For i As Integer = 0 To udtCount.UClosure - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UClosure(i).ToString)
                        ' With two UClosure entries and udtStyleText.UClosure equal to entry 0,
                        ' the first child gets image 2.
                        If udtStyleText.UClosure = udtOptions.UClosure(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UClosure(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Bodice length needs only its count in this tree, with no check of
            ' udtShowOptions.ULength.
            If udtCount.ULength > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Bodice Length")
                RootNode.Tag = "ULength"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.ULength > 0 Then
                    For i As Integer = 0 To udtCount.ULength - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.ULength(i).ToString)
                        ' The current bodice length is compared with udtStyleText.ULength.
                        If udtStyleText.ULength = udtOptions.ULength(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.ULength(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The front darts branch keeps the label "Front Darts" here, unlike the swimwear
            ' tree's "Styleline" label for the same list.
            If udtCount.FDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Front Darts")
                RootNode.Tag = "FDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FDarts > 0 Then
                    For i As Integer = 0 To udtCount.FDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FDarts(i).ToString)
                        ' With two FDarts entries and no match, both children keep image 1.
                        If udtStyleText.FDarts = udtOptions.FDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Back darts have their own count test.
            If udtCount.BDarts > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Back Darts")
                RootNode.Tag = "BDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BDarts > 0 Then
                    For i As Integer = 0 To udtCount.BDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BDarts(i).ToString)
                        ' The current back dart option is matched against udtStyleText.BDarts.
                        If udtStyleText.BDarts = udtOptions.BDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LDarts > 0 Then
                ' This branch is fed from the LDarts list, but it is tagged "PantyStyleline", not
                ' "LDarts". Code reading the tag sees "PantyStyleline". The current value is still
                ' compared with udtStyleText.LDarts.
                RootNode = tvStyleOptions.Nodes.Add("Panty Styleline")
                RootNode.Tag = "PantyStyleline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LDarts > 0 Then
                    For i As Integer = 0 To udtCount.LDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                        If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Waist fit is shown on its count alone in this tree.
            If udtCount.WaistFit > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Waist Fit")
                RootNode.Tag = "WaistFit"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.WaistFit > 0 Then
                    For i As Integer = 0 To udtCount.WaistFit - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.WaistFit(i).ToString)
                        ' With three WaistFit entries and a match at entry 1, only the middle
                        ' child gets image 2.
                        If udtStyleText.WaistFit = udtOptions.WaistFit(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.WaistFit(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LeotardLegStyle > 0 Then
                ' Leg style options for the leotard, with the same tag used by the foundation and
                ' swimwear trees.
                RootNode = tvStyleOptions.Nodes.Add("Leotard Leg Style")
                ' The tag "LeotardLegStyle" is the same in all three trees that list leg style.
                RootNode.Tag = "LeotardLegStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LeotardLegStyle > 0 Then
                    For i As Integer = 0 To udtCount.LeotardLegStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LeotardLegStyle(i).ToString)
                        ' The current leg style is matched against udtStyleText.LeotardLegStyle.
                        If udtStyleText.LeotardLegStyle = udtOptions.LeotardLegStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LeotardLegStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' In this tree, hemline sweep comes well before hemline treatment, which is the last
            ' branch.
            If udtCount.HemlineSweep > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Hemline Sweep")
                RootNode.Tag = "HemlineSweep"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.HemlineSweep > 0 Then
                    For i As Integer = 0 To udtCount.HemlineSweep - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.HemlineSweep(i).ToString)
                        ' With two HemlineSweep entries and udtStyleText.HemlineSweep equal to
                        ' entry 0, the first child gets image 2.
                        If udtStyleText.HemlineSweep = udtOptions.HemlineSweep(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.HemlineSweep(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Collar, sleeve and cuff come after the hemline sweep here.
            If udtCount.CollarStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Collar")
                RootNode.Tag = "CollarStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.CollarStyle > 0 Then
                    For i As Integer = 0 To udtCount.CollarStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.CollarStyle(i).ToString)
                        ' The current collar is compared with udtStyleText.CollarStyle.
                        If udtStyleText.CollarStyle = udtOptions.CollarStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.CollarStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The sleeve branch depends only on its count.
            If udtCount.SleeveStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve")
                RootNode.Tag = "SleeveStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveStyle > 0 Then
                    For i As Integer = 0 To udtCount.SleeveStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveStyle(i).ToString)
                        ' With two SleeveStyle entries and a match at entry 1, the second child is
                        ' marked.
                        If udtStyleText.SleeveStyle = udtOptions.SleeveStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The cuff branch is independent of the sleeve branch above.
            If udtCount.SleeveCuff > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Sleeve Cuff")
                RootNode.Tag = "SleeveCuff"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.SleeveCuff > 0 Then
                    For i As Integer = 0 To udtCount.SleeveCuff - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.SleeveCuff(i).ToString)
                        ' The current cuff is compared with udtStyleText.SleeveCuff.
                        If udtStyleText.SleeveCuff = udtOptions.SleeveCuff(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.SleeveCuff(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Pant length needs only its count here, with no udtShowOptions.PantLenOption check.
            If udtCount.PantLenOption > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pant Length")
                RootNode.Tag = "PantLenOption"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.PantLenOption > 0 Then
                    For i As Integer = 0 To udtCount.PantLenOption - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.PantLenOption(i).ToString)
                        ' With three PantLenOption entries and no match, every child keeps image
                        ' 1.
                        If udtStyleText.PantLenOption = udtOptions.PantLenOption(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.PantLenOption(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.UPocket > 0 Then
                ' The two "Pocket" branches here are told apart only by the tags "UPocket" and
                ' "LPocket".
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                ' The upper pocket is added before the lower one.
                RootNode.Tag = "UPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UPocket > 0 Then
                    For i As Integer = 0 To udtCount.UPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UPocket(i).ToString)
                        ' The current upper pocket is matched against udtStyleText.UPocket.
                        If udtStyleText.UPocket = udtOptions.UPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The lower pocket branch has its own count test.
            If udtCount.LPocket > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Pocket")
                RootNode.Tag = "LPocket"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LPocket > 0 Then
                    For i As Integer = 0 To udtCount.LPocket - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LPocket(i).ToString)
                        ' With two LPocket entries and udtStyleText.LPocket equal to entry 1, the
                        ' second child gets image 2.
                        If udtStyleText.LPocket = udtOptions.LPocket(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LPocket(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Hemline treatment is the last activewear branch and uses the HemlineTreatment list,
            ' not PantsHemline.
            If udtCount.HemlineTreatment > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Hemline Treatment")
                RootNode.Tag = "HemlineTreatment"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.HemlineTreatment > 0 Then
                    For i As Integer = 0 To udtCount.HemlineTreatment - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.HemlineTreatment(i).ToString)
                        ' The current treatment is compared with udtStyleText.HemlineTreatment.
                        If udtStyleText.HemlineTreatment = udtOptions.HemlineTreatment(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.HemlineTreatment(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If


            ' The tree is shown again once all branch tests have run.
            tvStyleOptions.Visible = True
            ' If no category had options, there is no node 0, and the Catch reports the failure.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The activewear builder's name is passed with the exception.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetActivewearStyleTree
    ''' <summary>
    ''' Builds the tree for foundation garments: panty categories and bra categories. Several bra
    ''' branches use tags and udtStyleText fields whose names differ from the udtOptions list they
    ''' display.
    ''' </summary>
    Friend Sub SetFoundationStyleTree()
        ' One Try covers the foundation build. A failing branch stops the rest, and the branches
        ' before it stay.
        Try

            tvStyleOptions.Visible = False
            tvStyleOptions.Nodes.Clear()

            ' The overall style branch here always has the plain "Style" label. No garment-type or
            ' style-name test picks the label.
            If udtCount.UStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Style")
                RootNode.Tag = "UStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UStyle > 0 Then
                    For i As Integer = 0 To udtCount.UStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UStyle(i).ToString)
                        ' With three UStyle entries and udtStyle.StyleName equal to entry 0, only
                        ' the first child gets image 2.
                        If udtStyle.StyleName = udtOptions.UStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LStyle > 0 Then
                ' The lower style is shown as "Panty Style", with tag "LStyle".
                RootNode = tvStyleOptions.Nodes.Add("Panty Style")
                ' The "Panty Style" label here goes with the tag "LStyle". The swimwear tree's
                ' "Panty Style" branch is tagged "PantyStyle" and reads a different list.
                RootNode.Tag = "LStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LStyle > 0 Then
                    For i As Integer = 0 To udtCount.LStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                        ' The current panty style is compared with udtStyleText.LStyle.
                        If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '9/9/06
            If udtCount.LDarts > 0 Then
                ' As in the activewear tree, the LDarts list is shown as "Panty Styleline" and
                ' tagged "PantyStyleline".
                RootNode = tvStyleOptions.Nodes.Add("Panty Styleline")
                ' The panty styleline branch sits right after panty style and before the separate
                ' "Styleline" branch.
                RootNode.Tag = "PantyStyleline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LDarts > 0 Then
                    For i As Integer = 0 To udtCount.LDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                        ' With two LDarts entries and a match at entry 1, the second child is
                        ' marked.
                        If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.Styleline > 0 Then
                ' Styleline has its own list, count and tag. It is not the LDarts list used by the
                ' panty styleline branch above.
                RootNode = tvStyleOptions.Nodes.Add("Styleline")
                ' The "Styleline" tag and list are used only in this tree.
                RootNode.Tag = "Styleline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.Styleline > 0 Then
                    For i As Integer = 0 To udtCount.Styleline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.Styleline(i).ToString)
                        ' The current styleline is matched against udtStyleText.Styleline.
                        If udtStyleText.Styleline = udtOptions.Styleline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.Styleline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The bra branches start here, and each is added on its own count.
            If udtCount.BraCupShape > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Bra Cup Shape")
                RootNode.Tag = "BraCupShape"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BraCupShape > 0 Then
                    For i As Integer = 0 To udtCount.BraCupShape - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BraCupShape(i).ToString)
                        ' With three BraCupShape entries and udtStyleText.BraCupShape equal to
                        ' entry 2, only the last child is marked.
                        If udtStyleText.BraCupShape = udtOptions.BraCupShape(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BraCupShape(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Bra closure has its own list and tag, separate from the "UClosure" and "LClosure"
            ' lists that the other trees label "Closure".
            If udtCount.BraClosure > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Bra Closure")
                RootNode.Tag = "BraClosure"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BraClosure > 0 Then
                    For i As Integer = 0 To udtCount.BraClosure - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BraClosure(i).ToString)
                        ' The current bra closure is compared with udtStyleText.BraClosure.
                        If udtStyleText.BraClosure = udtOptions.BraClosure(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BraClosure(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '7/13/07
            If udtCount.UCupStyle > 0 Then
                ' Options come from UCupStyle, and the branch is tagged "BraUpperCup". The current
                ' value is compared with udtStyleText.BraUpperCupStyle. All three names differ.
                RootNode = tvStyleOptions.Nodes.Add("Bra Upper Cup")
                ' The label, tag, option list and compared field all carry different names in this
                ' branch.
                RootNode.Tag = "BraUpperCup"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UCupStyle > 0 Then
                    For i As Integer = 0 To udtCount.UCupStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UCupStyle(i).ToString)
                        ' With two UCupStyle entries and udtStyleText.BraUpperCupStyle equal to
                        ' entry 0, the first child gets image 2.
                        If udtStyleText.BraUpperCupStyle = udtOptions.UCupStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UCupStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.NumCupSeams > 0 Then
                ' Options come from NumCupSeams, and the current value is compared with
                ' udtStyleText.BraNumCupSeams.
                RootNode = tvStyleOptions.Nodes.Add("Num Cup Seams")
                ' The tag keeps the list name "NumCupSeams", not the "BraNumCupSeams" field name.
                RootNode.Tag = "NumCupSeams"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.NumCupSeams > 0 Then
                    For i As Integer = 0 To udtCount.NumCupSeams - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.NumCupSeams(i).ToString)
                        ' With three NumCupSeams entries and a match at entry 1, only the middle
                        ' child is marked.
                        If udtStyleText.BraNumCupSeams = udtOptions.NumCupSeams(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.NumCupSeams(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.BraCupCut > 0 Then
                ' The BraCupCut list is shown as "Bra Cup Seams". The separate NumCupSeams branch
                ' above holds the seam counts.
                RootNode = tvStyleOptions.Nodes.Add("Bra Cup Seams")
                ' The tag "BraCupCut" follows the list name, not the "Bra Cup Seams" label.
                RootNode.Tag = "BraCupCut"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BraCupCut > 0 Then
                    For i As Integer = 0 To udtCount.BraCupCut - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BraCupCut(i).ToString)
                        ' The current cup cut is compared with udtStyleText.BraCupCut.
                        If udtStyleText.BraCupCut = udtOptions.BraCupCut(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BraCupCut(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The bra back branch depends only on the BraBackStyle count.
            If udtCount.BraBackStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Bra Back")
                RootNode.Tag = "BraBackStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BraBackStyle > 0 Then
                    For i As Integer = 0 To udtCount.BraBackStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BraBackStyle(i).ToString)
                        ' With two BraBackStyle entries and no match, both children keep image 1.
                        If udtStyleText.BraBackStyle = udtOptions.BraBackStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BraBackStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LowerBraBand > 0 Then
                ' Options come from LowerBraBand, and the current value is compared with
                ' udtStyleText.BraLowerBand.
                RootNode = tvStyleOptions.Nodes.Add("Lower Band")
                ' The tag is the list name "LowerBraBand", while the compared field below is
                ' "BraLowerBand".
                RootNode.Tag = "LowerBraBand"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LowerBraBand > 0 Then
                    For i As Integer = 0 To udtCount.LowerBraBand - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LowerBraBand(i).ToString)
                        ' With two LowerBraBand entries and udtStyleText.BraLowerBand equal to
                        ' entry 1, the second child is marked.
                        If udtStyleText.BraLowerBand = udtOptions.LowerBraBand(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LowerBraBand(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The strap branch depends only on its count.
            If udtCount.StrapStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Strap Style")
                RootNode.Tag = "StrapStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.StrapStyle > 0 Then
                    For i As Integer = 0 To udtCount.StrapStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.StrapStyle(i).ToString)
                        ' The current strap style is matched against udtStyleText.StrapStyle.
                        If udtStyleText.StrapStyle = udtOptions.StrapStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.StrapStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            '9/9/03
            If udtCount.BraAccessibility > 0 Then
                ' Bra accessibility has its own count, list and tag.
                RootNode = tvStyleOptions.Nodes.Add("Bra Accessibility")
                RootNode.Tag = "BraAccessibility"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BraAccessibility > 0 Then
                    For i As Integer = 0 To udtCount.BraAccessibility - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BraAccessibility(i).ToString)
                        ' With three BraAccessibility entries and a match at entry 0, the first
                        ' child gets image 2.
                        If udtStyleText.BraAccessibility = udtOptions.BraAccessibility(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BraAccessibility(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LeotardLegStyle > 0 Then
                ' Uses the same LeotardLegStyle list and tag as the activewear and swimwear trees.
                RootNode = tvStyleOptions.Nodes.Add("Leotard Leg Style")
                ' Leg style is the last foundation branch.
                RootNode.Tag = "LeotardLegStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LeotardLegStyle > 0 Then
                    For i As Integer = 0 To udtCount.LeotardLegStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LeotardLegStyle(i).ToString)
                        ' The current leg style is compared with udtStyleText.LeotardLegStyle.
                        If udtStyleText.LeotardLegStyle = udtOptions.LeotardLegStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LeotardLegStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tree is shown again once every branch test has run.
            tvStyleOptions.Visible = True
            ' If no category had options, selecting node 0 throws, and the Catch reports it.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The foundation builder's name is passed to GeneralError with the exception.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetFoundationStyleTree
    ''' <summary>
    ''' Builds the tree for swimwear. Several categories reuse dress lists under swimwear labels,
    ''' and the tags keep the list names.
    ''' </summary>
    Friend Sub SetSwimwearStyleTree()
        ' One Try covers the swimwear build, so a failure stops it at that branch.
        Try

            tvStyleOptions.Visible = False
            tvStyleOptions.Nodes.Clear()

            If udtCount.UStyle > 0 Then
                ' The overall swimwear style is matched against udtStyle.StyleName.
                RootNode = tvStyleOptions.Nodes.Add("Style")
                ' The overall style branch uses the tag "UStyle" and the plain "Style" label.
                RootNode.Tag = "UStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.UStyle > 0 Then
                    For i As Integer = 0 To udtCount.UStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.UStyle(i).ToString)
                        If udtStyle.StyleName = udtOptions.UStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.UStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Silhouette is listed only in the swimwear tree, on its count alone.
            If udtCount.Silhouette > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Silhouette")
                RootNode.Tag = "Silhouette"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.Silhouette > 0 Then
                    For i As Integer = 0 To udtCount.Silhouette - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.Silhouette(i).ToString)
                        ' With two Silhouette entries and udtStyleText.Silhouette equal to entry
                        ' 1, the second child gets image 2.
                        If udtStyleText.Silhouette = udtOptions.Silhouette(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.Silhouette(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.FDarts > 0 Then
                ' The FDarts list is shown as "Styleline", but the tag stays "FDarts".
                RootNode = tvStyleOptions.Nodes.Add("Styleline")
                ' With the tag "FDarts", this branch is found by the same tag as "Front Darts" in
                ' the dress, jumpsuit and activewear trees.
                RootNode.Tag = "FDarts"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FDarts > 0 Then
                    For i As Integer = 0 To udtCount.FDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FDarts(i).ToString)
                        ' The current styleline is matched against udtStyleText.FDarts.
                        If udtStyleText.FDarts = udtOptions.FDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.ULength > 0 Then
                ' The ULength list is shown as "Waistline", but the tag stays "ULength".
                RootNode = tvStyleOptions.Nodes.Add("Waistline")
                ' The tag "ULength" is the same one the dress tree gives its "Bodice Length"
                ' branch.
                RootNode.Tag = "ULength"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.ULength > 0 Then
                    For i As Integer = 0 To udtCount.ULength - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.ULength(i).ToString)
                        ' With three ULength entries and a match at entry 2, only the last child
                        ' is marked.
                        If udtStyleText.ULength = udtOptions.ULength(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.ULength(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LStyle > 0 Then
                ' The lower style is labelled "Skirt Style" here, with tag "LStyle".
                RootNode = tvStyleOptions.Nodes.Add("Skirt Style")
                ' Here the lower style follows silhouette, styleline and waistline, not the
                ' overall style branch directly.
                RootNode.Tag = "LStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LStyle > 0 Then
                    For i As Integer = 0 To udtCount.LStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LStyle(i).ToString)
                        ' The current lower style is compared with udtStyleText.LStyle.
                        If udtStyleText.LStyle = udtOptions.LStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Front neck keeps its usual label and tag here.
            If udtCount.FNeckline > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Front Neck")
                RootNode.Tag = "FNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.FNeckline > 0 Then
                    For i As Integer = 0 To udtCount.FNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.FNeckline(i).ToString)
                        ' With two FNeckline entries and no match, both children keep image 1.
                        If udtStyleText.FNeckline = udtOptions.FNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.FNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.BNeckline > 0 Then
                ' The BNeckline list is shown as "Back Style", but the tag stays "BNeckline".
                RootNode = tvStyleOptions.Nodes.Add("Back Style")
                ' Code finding this branch by tag treats it the same as the "Back Neck" branch of
                ' the other trees.
                RootNode.Tag = "BNeckline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.BNeckline > 0 Then
                    For i As Integer = 0 To udtCount.BNeckline - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.BNeckline(i).ToString)
                        ' The current back style is compared with udtStyleText.BNeckline.
                        If udtStyleText.BNeckline = udtOptions.BNeckline(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.BNeckline(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Waist fit is shown on its count alone here.
            If udtCount.WaistFit > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Waist Fit")
                RootNode.Tag = "WaistFit"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.WaistFit > 0 Then
                    For i As Integer = 0 To udtCount.WaistFit - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.WaistFit(i).ToString)
                        ' With two WaistFit entries and udtStyleText.WaistFit equal to entry 0,
                        ' the first child gets image 2.
                        If udtStyleText.WaistFit = udtOptions.WaistFit(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.WaistFit(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The PantyStyle list, count and tag are used only in this tree. The foundation tree's
            ' "Panty Style" branch reads LStyle instead.
            If udtCount.PantyStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Panty Style")
                RootNode.Tag = "PantyStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                ' This loop has no inner count guard. The outer test already requires a PantyStyle
                ' count above 0.
                For i As Integer = 0 To udtCount.PantyStyle - 1
                    ' With a PantyStyle count of 2, entries 0 and 1 become children in array
                    ' order.
                    Nodx = RootNode.Nodes.Add(udtOptions.PantyStyle(i).ToString)
                    If udtStyleText.PantyStyle = udtOptions.PantyStyle(i) Then
                        Nodx.ImageIndex = 2
                    Else
                        Nodx.ImageIndex = 1
                    End If
                    Nodx.SelectedImageIndex = 2
                    Nodx.Tag = udtOptions.PantyStyle(i).ToString
                Next
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            If udtCount.LDarts > 0 Then
                ' The LDarts list is shown as "Panty Styleline" and tagged "PantyStyleline", as in
                ' the activewear and foundation trees.
                RootNode = tvStyleOptions.Nodes.Add("Panty Styleline")
                ' The panty styleline branch follows panty style, as in the foundation tree.
                RootNode.Tag = "PantyStyleline"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LDarts > 0 Then
                    For i As Integer = 0 To udtCount.LDarts - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LDarts(i).ToString)
                        ' The current styleline is matched against udtStyleText.LDarts.
                        If udtStyleText.LDarts = udtOptions.LDarts(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LDarts(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' Leg style is the last swimwear branch and carries the shared "LeotardLegStyle" tag.
            If udtCount.LeotardLegStyle > 0 Then
                RootNode = tvStyleOptions.Nodes.Add("Leotard Leg Style")
                RootNode.Tag = "LeotardLegStyle"
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
                If udtCount.LeotardLegStyle > 0 Then
                    For i As Integer = 0 To udtCount.LeotardLegStyle - 1
                        Nodx = RootNode.Nodes.Add(udtOptions.LeotardLegStyle(i).ToString)
                        ' With three LeotardLegStyle entries and a match at entry 1, only the
                        ' middle child is marked.
                        If udtStyleText.LeotardLegStyle = udtOptions.LeotardLegStyle(i) Then
                            Nodx.ImageIndex = 2
                        Else
                            Nodx.ImageIndex = 1
                        End If
                        Nodx.SelectedImageIndex = 2
                        Nodx.Tag = udtOptions.LeotardLegStyle(i).ToString
                    Next
                End If
                RootNode.ExpandAll()
                RootNode.EnsureVisible()
            End If

            ' The tree is shown again once every branch test has run, including when no branch was
            ' added.
            tvStyleOptions.Visible = True
            ' If no category had options, there is no node 0. The Catch reports the failure after
            ' the tree has been made visible.
            tvStyleOptions.SelectedNode = tvStyleOptions.Nodes(0)
        Catch ex As Exception
            Dim ss As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The swimwear builder's name goes to GeneralError with the exception.
            Call GeneralError(ss, ex)
        End Try
    End Sub 'SetSwimwearStyleTree
End Module
