' Builds the fixed node hierarchies of seven help-browser TreeViews, one Sub per tree: tvContents,
' tvIndex, tvSettings, tvArticles, tvFit, tvGlossary and tvVideos. Each Sub repeats the same
' cycle. It adds a bold top-level header through the shared RootNode field and hangs entries under
' it through Nodx, with a third level through Nodx2 in the index. It then expands that group and
' scrolls it into view, and finally selects the tree's first top-level node. SetIndexTree reads
' gsHelpFlag and SetStyleSettingsTree reads udtGlobal.BodyType at build time, so those values must
' be set before the call. No Sub clears its tree first, so each call adds to whatever the tree
' already holds.
Option Explicit On

Module modHelpTrees

    ''' <summary>
    ''' Second-level cursor shared by every Sub. Each RootNode.Nodes.Add result lands here so the
    ''' next lines can set that entry's images and Tag. SetIndexTree also uses it as the parent of
    ''' third-level entries, so whatever Nodx holds when a Nodx2 block runs decides where those
    ''' entries attach. Because it is a module field, it still refers to the last second-level node
    ''' built after a Sub returns.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Third-level cursor, written only in SetIndexTree. It receives the children added under the
    ''' entry currently held in Nodx. Like the other two fields, it is overwritten by each Add and
    ''' keeps its last value between calls.
    ''' </summary>
    Private Nodx2 As TreeNode = Nothing
    ''' <summary>
    ''' Top-level cursor. Each group starts by adding a header to the target TreeView's Nodes and
    ''' storing it here, and every Nodx Add in that group hangs off it. Reassigning it ends one
    ''' group and starts the next, so that group's ExpandAll and EnsureVisible calls must run before
    ''' the next header replaces it.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Adds eight bold section headers to tvContents, six of them with a flat list of topic
    ''' entries, and ends by selecting the first header. Sections appear in the order they are
    ''' added; nothing here sorts them. On a tree that already holds these sections, a second call
    ''' leaves two copies of each.
    ''' </summary>
    Sub SetContentsTree()

        'Help Information
        RootNode = tvContents.Nodes.Add("zalvaNia Help   ")
        ' The header font is a bold copy of the tree's own font, so it follows whatever family and
        ' size tvContents uses. The trailing spaces in the header text add width to a label the
        ' TreeView sizes from its regular font, so the wider bold glyphs are not cut off. The
        ' spaces are part of Text, so any comparison against a header's Text must include them or
        ' trim first.
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        ' In this section only the header gets a Tag. The eight entries below never have theirs
        ' assigned and keep Nothing, which a check of the Tag's type or reference sees as
        ' different from the empty strings assigned elsewhere in this Sub.
        RootNode.Tag = "Help"
        ' In tvContents, headers use image 0 and entries image 1. Setting SelectedImageIndex to
        ' the same value as ImageIndex keeps the picture unchanged when the node is clicked.
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        ' Nodes.Add(String) creates the node, appends it after the existing children and returns
        ' it. Nodx therefore always points at the entry just added, and the following lines style
        ' that entry. The order of these Add calls is the order shown: Home Screen first, Adding
        ' New Patterns last.
        Nodx = RootNode.Nodes.Add("Home Screen")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("System Settings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Back Up Files")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Program Updates")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Deactivation")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Program Help")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        ' For this entry and the next, the normal image is 1 but the selected image is 2. These
        ' two entries switch pictures when selected, while the six above keep image 1 in both
        ' states.
        Nodx = RootNode.Nodes.Add("Online Store")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Adding New Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2

        ' ExpandAll opens the header and every descendant, so the section appears unfolded.
        ' EnsureVisible then scrolls the tree, if needed, so this header is on screen. Both act on
        ' RootNode, so they must run before RootNode is reassigned to the next header.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Style Catalog
        RootNode = tvContents.Nodes.Add("Style Catalog  ")
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.Tag = "Style Catalog"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        ' ExpandAll has nothing to open on a childless node; only the EnsureVisible scroll has an
        ' effect here.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Measurements and Fit
        RootNode = tvContents.Nodes.Add("Measurement Charts   ")
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' The Tag string Measures is given to the header and to three of its four entries. A
        ' handler that reads only Tag cannot tell the header from those entries; Text or the
        ' node's Level separates them.
        RootNode.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Chart Functions")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Chart Photos")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Measuring Videos")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "Measures"

        ' This last entry differs from the rest of the section: its Tag is the empty string rather
        ' than Measures, and its selected image is 2 rather than 1.
        Nodx = RootNode.Nodes.Add("Fit Garments")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Design Style
        RootNode = tvContents.Nodes.Add("Design Style  ")
        ' The Design Style header gets an empty-string Tag while its six entries get none. The
        ' header therefore holds an empty string and the entries hold Nothing.
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = ""

        ' The first two entries switch from image 1 to image 2 when selected; the other four use
        ' image 1 in both states.
        Nodx = RootNode.Nodes.Add("Style Options")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Style Settings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Style Sketches")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Default Settings")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1


        Nodx = RootNode.Nodes.Add("Show Full Screen")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Style Summary")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1

        ' Every section repeats the expand-and-scroll pair. Since EnsureVisible scrolls to the
        ' header just finished, the view can move several times during one build and ends wherever
        ' the later calls leave it.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Save Patterns
        RootNode = tvContents.Nodes.Add("Save Style  ")
        ' Save Style is another header with no entries, and no ExpandAll or EnsureVisible follows
        ' it. The next statement reassigns RootNode straight to the Print Style header.
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = ""

        'Print Pattern
        RootNode = tvContents.Nodes.Add("Print Style  ")
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' PRN tags the header and all six entries of this section, so one Tag value covers the
        ' whole group. The same string also appears on print-related entries in tvIndex.
        RootNode.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Printing Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("PDF Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Reprint Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Print Summary")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Print Guide Sheet")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Print Screen")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = "PRN"


        ' All six Print Style entries use image 1 in both states, unlike the yardage entries
        ' further down, which switch images on selection.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        'Sewing  
        RootNode = tvContents.Nodes.Add("Sewing  ")
        ' The Sewing header and both of its entries are tagged with an empty string. This differs
        ' from the sections whose entries are left at Nothing.
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = ""

        Nodx = RootNode.Nodes.Add("Guide Sheets")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Sewing Help")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        'Yardage Calculator
        RootNode = tvContents.Nodes.Add("Yardage Calculator   ")
        RootNode.NodeFont = New Drawing.Font(tvContents.Font, FontStyle.Bold)
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        ' YC tags the header and all nine entries below it, giving this section a single shared
        ' Tag as Print Style has with PRN.
        RootNode.Tag = "YC"

        ' Each of the nine entries pairs ImageIndex 1 with SelectedImageIndex 2, so every entry in
        ' this section changes its picture when selected.
        Nodx = RootNode.Nodes.Add("Create Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Layout Setup")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Placement Tools")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Calculate Yardage")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Print Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Save Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Group Patterns")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Open Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Reprint Layout")
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = "YC"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nodes(0) is the first top-level node in tvContents; on a tree that was empty before the
        ' call, that is the Help header added first above. Assigning SelectedNode raises the
        ' tree's BeforeSelect and AfterSelect events, so any handler attached to them runs as part
        ' of the build. The index cannot be out of range because eight headers have just been
        ' added.
        tvContents.SelectedNode = tvContents.Nodes(0)

    End Sub

    ''' <summary>
    ''' Builds the alphabetical topic index in tvIndex. There is one bold letter header for each of
    ''' the 19 letters that have topics; letters such as I, J, L, N, Q, W and X get no header. Print
    ''' Screen always gets a third-level list. Full Screen and Yardage Calculator get one only when
    ''' gsHelpFlag holds the matching string at the time of the call. Changing gsHelpFlag later does
    ''' not alter the tree until it is rebuilt on an empty tvIndex.
    ''' </summary>
    Sub SetIndexTree()

        'A
        RootNode = tvIndex.Nodes.Add("A")
        ' Letter headers use a bold copy of tvIndex's font; single letters carry no trailing
        ' spaces, unlike the wider section headers in tvContents.
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        ' Headers hold a one-character Tag equal to their letter. Entries hold an empty string or
        ' a longer group string such as PRN, YC, Measures or SFS, so a header and an entry never
        ' share a Tag value.
        RootNode.Tag = "A"
        ' The A header uses image 2, whereas every later letter header uses image 4. Entries at
        ' this level use image 3.
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Adding New Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Adjusting for Knits")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Articles")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Assembling Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' Index entries reuse the Tag strings of tvContents: PRN here, and YC and Measures below.
        ' An index entry and the contents section covering the same area therefore carry the same
        ' value.
        Nodx.Tag = "PRN"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'B
        RootNode = tvIndex.Nodes.Add("B")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "B"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Back Up Files")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' B holds a single entry. A letter header is added only where at least one topic follows,
        ' so every header in this tree has children.
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'C
        RootNode = tvIndex.Nodes.Add("C")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "C"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Calculate Yardage")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' Calculate Yardage shares YC with the Yardage Calculator entry under Y and with the
        ' yardage section of tvContents.
        Nodx.Tag = "YC"

        Nodx = RootNode.Nodes.Add("Chart Functions")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Chart Photos")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Collars Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Compare Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        ' Custom Paper Sizes appears twice in tvIndex, both times with the PRN Tag: here under C,
        ' and as a child of Print Screen under P.
        Nodx = RootNode.Nodes.Add("Custom Paper Sizes")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "PRN"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'D
        RootNode = tvIndex.Nodes.Add("D")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "D"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Decimal Chart")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Deactivating Program")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Default Program Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Default Style Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Defaults Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Delete Chart")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' Delete Chart, Enter Measurements, Measurement Charts, Measuring Videos, Photos and Save
        ' Measurements carry Measures. Neighbouring entries on the same letters keep the empty
        ' string.
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Design and Fit Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Design Style Menu")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Designing Styles")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Display Units")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'E
        RootNode = tvIndex.Nodes.Add("E")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "E"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Ease Chart")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Enter Measurements")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' Enter Measurements is tagged Measures like the chart entries, although the tvContents
        ' chart section has no entry with this label.
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Error Messages")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'F
        RootNode = tvIndex.Nodes.Add("F")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "F"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("File Types")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Fit Garments")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Fit Help")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Fit and Design Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Folders")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        'Full Screen Help
        Nodx = RootNode.Nodes.Add("Full Screen")
        ' Full Screen is always listed under F. Nodx keeps pointing at it through the conditional
        ' block below, which is why the optional entries become its children rather than the F
        ' header's.
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        ' This is a plain equality test against the literal frmFullScreen; for any other value
        ' Full Screen stays a leaf. Because gsHelpFlag holds one value at a time, at most one of
        ' this block and the frmYardage block further down adds nodes in a given build.
        If gsHelpFlag = "frmFullScreen" Then

            ' Each optional child is added to Nodx rather than RootNode, making it third-level,
            ' and gets the SFS Tag and image 3. With the flag set, 23 entries are added in the
            ' listed order, Align through Zoom Window. That order is not strictly alphabetical:
            ' Flip Vertical precedes Flip Horizontal, and Ungroup follows Group.
            Nodx2 = Nodx.Nodes.Add("Align")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Arc")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Change Properties")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Clicking")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Command Line")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Construction Pts")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Direct Distance Entry")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Flip Vertical")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Flip Horizontal")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Group")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Ungroup")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Intersect")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Keys")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Line")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Measure Distance")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Measure Angle")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Move Point")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Open Files")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Pan")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Select Objects")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Snapping")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Zoom All")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

            Nodx2 = Nodx.Nodes.Add("Zoom Window")
            Nodx2.ImageIndex = 3
            Nodx2.SelectedImageIndex = 3
            Nodx2.Tag = "SFS"

        End If

        ' ExpandAll on the F header also opens the Full Screen sublist when it was built, so all
        ' 23 entries show without a click.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'G
        RootNode = tvIndex.Nodes.Add("G")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "G"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        ' G, H and K each hold a single entry tagged with the empty string.
        Nodx = RootNode.Nodes.Add("Guide Sheets")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'H
        RootNode = tvIndex.Nodes.Add("H")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "H"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Home Screen")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'K
        RootNode = tvIndex.Nodes.Add("K")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "K"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Knit Fabrics")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'M
        RootNode = tvIndex.Nodes.Add("M")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "M"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Measure Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Measurement Charts")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Measurements/Fit Help")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Measuring Videos")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Moving to New Computer")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'O
        RootNode = tvIndex.Nodes.Add("O")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "O"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Open Program Folder")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Online Store")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'P
        RootNode = tvIndex.Nodes.Add("P")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "P"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        ' The P header collects 13 entries. Seven carry a group Tag (PRN, or Measures for Photos)
        ' and the rest carry the empty string.
        Nodx = RootNode.Nodes.Add("Patterns Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("PDF Files")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' PDF Files, Print Guide Sheet, Printing Patterns, Print Screen and Print Summary all
        ' carry PRN, matching the print entries of the Print Style section in tvContents.
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Photos")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Pockets Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Print Guide Sheet")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Printing Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Print Screen")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "PRN"

        ' These 16 children are added with no condition, so Print Screen always has a sublist.
        ' They attach to Print Screen only because Nodx still holds it. If this block ran after
        ' the Print Summary Add, they would hang under Print Summary instead.
        Nodx2 = Nodx.Nodes.Add("All to Black")
        ' Children under Print Screen use image 2, not the image 3 used by ordinary index entries
        ' and by the Full Screen children.
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Assembling the Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Custom Paper Sizes")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Default Print Settings")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Flip Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Line Width")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Middle Mouse Button")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Page Numbering")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Pop Up Menu")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Printer Setup")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Registration Marks")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Rotate Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Scale Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Select Patterns")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Select Pages")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        Nodx2 = Nodx.Nodes.Add("Update Preview")
        Nodx2.ImageIndex = 2
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = "PRN"

        ' This reassignment ends the Print Screen sublist. Nodx now points at Print Summary, and
        ' later Adds go back to the P header through RootNode.
        Nodx = RootNode.Nodes.Add("Print Summary")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Product Deactivation")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Program Guides")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Program Help")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Program Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Program Updates")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        'R
        RootNode = tvIndex.Nodes.Add("R")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "R"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Registration Marks")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        ' Registration Marks appears both here and as a Print Screen child, both times with PRN.
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Reprint Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "PRN"

        Nodx = RootNode.Nodes.Add("Reset Defaults")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Restore Files")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'S
        RootNode = tvIndex.Nodes.Add("S")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "S"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Save Measurements")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "Measures"

        Nodx = RootNode.Nodes.Add("Save Patterns")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Send Chart")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Send Summary")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Settings Help")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Settings Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Sewing Help")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Show Full Screen")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Sketches")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Sleeves Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Stretch Gauge")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Style Catalog")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Style Sketches")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Style Summary")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Style Tab")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Summary Formats")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Support Ticket")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("System Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'T
        RootNode = tvIndex.Nodes.Add("T")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "T"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Technical Support")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Text Settings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'U
        RootNode = tvIndex.Nodes.Add("U")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "U"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Units")
        Nodx.ImageIndex = 3
        ' U and V each hold two entries, all with empty-string Tags.
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("Updates")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        'V
        RootNode = tvIndex.Nodes.Add("V")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "V"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Videos")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        Nodx = RootNode.Nodes.Add("View Menu")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = ""

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Y
        RootNode = tvIndex.Nodes.Add("Y")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "Y"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        ' Yardage Calculator carries YC like the yardage section in tvContents. Nodx stays on it
        ' through the next block, so the optional entries become its children.
        Nodx = RootNode.Nodes.Add("Yardage Calculator")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "YC"

        'Yardage Calculator Help
        If gsHelpFlag = "frmYardage" Then

            ' When gsHelpFlag equals frmYardage, eight YC-tagged children are added under Yardage
            ' Calculator; for any other value the entry stays a leaf. These children use image 1,
            ' unlike the image 3 and image 2 of the other third-level lists in this tree.
            Nodx2 = Nodx.Nodes.Add("Calculate Yardage")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Create Layout")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Group Patterns")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Layout Setup")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Open Layout")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Placement Tools")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Print Layout")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

            Nodx2 = Nodx.Nodes.Add("Save Layout")
            Nodx2.ImageIndex = 1
            Nodx2.SelectedImageIndex = 1
            Nodx2.Tag = "YC"

        End If

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Z
        RootNode = tvIndex.Nodes.Add("Z")
        RootNode.NodeFont = New Drawing.Font(tvIndex.Font, FontStyle.Bold)
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        ' Zooms carries SFS like the optional Full Screen children but is added unconditionally.
        ' One SFS-tagged entry is therefore present whatever gsHelpFlag holds.
        Nodx = RootNode.Nodes.Add("Zooms")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = "SFS"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' On a tree that was empty before the call, Nodes(0) is the A header. Setting SelectedNode
        ' raises the selection events after the whole index, including any optional sublists, has
        ' been built.
        tvIndex.SelectedNode = tvIndex.Nodes(0)

    End Sub

    ''' <summary>
    ''' Builds the alphabetical list of style settings in tvSettings. There are 19 bold letter
    ''' headers, each Tagged with its letter, and setting entries that never receive a Tag and so
    ''' keep Nothing. udtGlobal.BodyType is tested several times during the build to add or omit
    ''' body-type-specific entries, so it must hold the intended value before the call. All entries
    ''' sit at the second level; this tree has no third level.
    ''' </summary>
    Sub SetStyleSettingsTree()

        'A
        RootNode = tvSettings.Nodes.Add("A")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "A"
        ' The A header uses image 2 and every later header image 3. All setting entries use image
        ' 2, so only the A header shares its picture with the entries.
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Armhole Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Armhole Shape")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'B
        RootNode = tvSettings.Nodes.Add("B")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "B"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Back Vent Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Belt Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Blousing")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        ' With BodyType 0, nine Bra entries are added here, all under the B header; any other
        ' BodyType skips them.
        If udtGlobal.BodyType = 0 Then

            Nodx = RootNode.Nodes.Add("Bra Center Back Height")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Center Piece Height")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Center Piece Width")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Cup Shape")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Lower Band Width")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Strap Offset")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Stretch Type")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Underarm Height")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

            Nodx = RootNode.Nodes.Add("Bra Upper Cup Height")
            Nodx.ImageIndex = 2
            Nodx.SelectedImageIndex = 2

        End If

        ' A second test of the same value adds three more entries for BodyType 0, still under B
        ' because RootNode has not moved; Case Else is empty. For BodyType 0, the B header ends
        ' with 16 entries: 3 fixed, 9 Bra, these 3 and Button Size. For any other value it has 4.
        Select Case udtGlobal.BodyType

            Case 0  'Bodice

                Nodx = RootNode.Nodes.Add("Bust Cup Adjustment")
                Nodx.ImageIndex = 2
                Nodx.SelectedImageIndex = 2

                Nodx = RootNode.Nodes.Add("Dart Point Horizontal")
                Nodx.ImageIndex = 2
                Nodx.SelectedImageIndex = 2

                Nodx = RootNode.Nodes.Add("Dart Point Vertical")
                Nodx.ImageIndex = 2
                Nodx.SelectedImageIndex = 2

            Case Else

        End Select

        ' Button Size is added after both conditional blocks, so it is always the last entry under
        ' B whatever BodyType is.
        Nodx = RootNode.Nodes.Add("Button Size")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'C
        RootNode = tvSettings.Nodes.Add("C")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "C"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        ' The C section does not depend on BodyType; its 20 entries, Cap Ease through Cuff Width,
        ' are added for every body type.
        Nodx = RootNode.Nodes.Add("Cap Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Cap Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Center Back Extension")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Center Front Extension")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Center Waist Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Cb/Waist Drop")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Cf/Waist Drop")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Chest Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Collar Points")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Collar Spread")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Collar Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Break")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Curve")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Cut")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Extension")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Shape")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Crotch Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Cuff Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Cuff Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'D
        RootNode = tvSettings.Nodes.Add("D")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "D"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Dart Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        ' Dart Override sits between Dart Length and Dart Position only for BodyType 0. The D
        ' header then has three entries with Dart Position at index 2; otherwise it has two with
        ' Dart Position at index 1.
        Select Case udtGlobal.BodyType

            Case 0  'Bodice

                Nodx = RootNode.Nodes.Add("Dart Override")
                Nodx.ImageIndex = 2
                Nodx.SelectedImageIndex = 2

            Case Else

        End Select

        Nodx = RootNode.Nodes.Add("Dart Position")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'E
        RootNode = tvSettings.Nodes.Add("E")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "E"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        ' The E through H sections are unconditional lists of 4, 3, 3 and 8 entries.
        Nodx = RootNode.Nodes.Add("Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Elastic Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Elbow Circum")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Elbow Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'F
        RootNode = tvSettings.Nodes.Add("F")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "F"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Facing Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Flare")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Flare Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'G
        RootNode = tvSettings.Nodes.Add("G")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "G"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Gathers")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Godet Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Godet Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'H
        RootNode = tvSettings.Nodes.Add("H")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "H"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Hem Allowance")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hem Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hemline Gathers")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hemline Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hem Shape Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hip Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hip Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Hip Shape")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'I
        RootNode = tvSettings.Nodes.Add("I")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "I"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        ' I, R and U each hold a single fixed entry; a letter appears here only when it has at
        ' least one setting.
        Nodx = RootNode.Nodes.Add("Inseam Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'K
        RootNode = tvSettings.Nodes.Add("K")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "K"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Kick Pleat Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Knee Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Knee Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'L
        RootNode = tvSettings.Nodes.Add("L")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "L"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Lapel Angle")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Lapel Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'N
        RootNode = tvSettings.Nodes.Add("N")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "N"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Neck Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Neck Point")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Neck Shape")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Neck Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Notch Angle")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Notch Collar Point")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Notch Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Notch Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Number of Buttons")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Number of Pleats")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'P
        RootNode = tvSettings.Nodes.Add("P")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "P"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Pant Cuff Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Flare")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Hem Circum")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Inseam Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Knee Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Knee Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Panel Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pant Waist Circum")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Peak Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pleat Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pleat Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pocket Bag Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pocket Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pocket Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pocket Opening")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Pocket Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Point Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'R
        RootNode = tvSettings.Nodes.Add("R")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "R"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Raise Waistline")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'S
        RootNode = tvSettings.Nodes.Add("S")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "S"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Seam Allowance")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Shoulder Dart Position")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Shoulder Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Shoulder Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Shoulder Point")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Side/Arm Point")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Side/Hip Point")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Side/Waist Drop")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Side/Waist Point")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        ' A Select Case whose only branch is Case Else runs that branch for every value. Sideseam
        ' Movement is therefore added whatever BodyType holds, and it always sits between
        ' Side/Waist Point and Skirt Gathers.
        Select Case udtGlobal.BodyType

            Case Else

                Nodx = RootNode.Nodes.Add("Sideseam Movement")
                Nodx.ImageIndex = 2
                Nodx.SelectedImageIndex = 2

        End Select

        Nodx = RootNode.Nodes.Add("Skirt Gathers")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Skirt Waist Circum")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Cap Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Cap Gathers")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Cap Height")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Cuff Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Cuff Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Elbow Circum")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Elbow Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Flare")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Hem Circum")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Hem Allowance")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Length")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Sleeve Pleat Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'T
        RootNode = tvSettings.Nodes.Add("T")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "T"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        ' Torso Darts is listed for every body type; only the entry after it depends on BodyType.
        Nodx = RootNode.Nodes.Add("Torso Darts")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        ' Only BodyType 1 adds Tummy Adjustment; for 0 and any other value, T holds just Torso
        ' Darts. BodyType 0 and 1 each get entries the other lacks: the Bra, Bust Cup, Dart Point
        ' and Dart Override entries for 0, and Tummy Adjustment for 1. Any other value gets
        ' neither set.
        Select Case udtGlobal.BodyType

            Case 1

                Nodx = RootNode.Nodes.Add("Tummy Adjustment")
                Nodx.ImageIndex = 2
                Nodx.SelectedImageIndex = 2

        End Select

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'U
        RootNode = tvSettings.Nodes.Add("U")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "U"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Upper Back Dart")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'W
        RootNode = tvSettings.Nodes.Add("W")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "W"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Waistband Width")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Waist Darts")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Waist Ease")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("Wild Cut")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Y
        RootNode = tvSettings.Nodes.Add("Y")
        RootNode.NodeFont = New Drawing.Font(tvSettings.Font, FontStyle.Bold)
        RootNode.Tag = "Y"
        RootNode.ImageIndex = 3
        RootNode.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("Yoke Depth")
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        ' On a tree that was empty before the call, Nodes(0) is the A header. The selection events
        ' fire only after every body-type decision above has been applied.
        tvSettings.SelectedNode = tvSettings.Nodes(0)

    End Sub

    ''' <summary>
    ''' Builds tvArticles from four bold headers: a standalone Welcome node, then Style Guides (9
    ''' articles), Tutorials (5) and General (1). Each header carries a Tag naming its group; the
    ''' articles carry none and keep Nothing. The final selection lands on Welcome, the first node
    ''' added.
    ''' </summary>
    Sub SetArticlesTree()

        'Welcome
        RootNode = tvArticles.Nodes.Add("Welcome  ")
        RootNode.Tag = "Welcome"
        RootNode.NodeFont = New Drawing.Font(tvArticles.Font, FontStyle.Bold)  'Style it	
        ' Welcome sets only ImageIndex, gets no children and has no ExpandAll or EnsureVisible
        ' call. The next statement moves RootNode straight on to the Style Guides header.
        RootNode.ImageIndex = 6

        RootNode = tvArticles.Nodes.Add("Style Guides   ")
        RootNode.NodeFont = New Drawing.Font(tvArticles.Font, FontStyle.Bold)
        RootNode.Tag = "Styles"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        ' Every article entry in this tree uses image 0 in both states, while headers use image 4,
        ' or image 6 for Welcome.
        Nodx = RootNode.Nodes.Add("Anatomy of the Collar")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Anatomy of the Dart")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Anatomy of the Pocket")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Anatomy of the Sleeve")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Anatomy of the Sloper")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Fit and Flatter a Tummy")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Understanding Ease")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Understanding Darts")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Understanding Pants")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Tutorials
        RootNode = tvArticles.Nodes.Add("Tutorials   ")
        RootNode.NodeFont = New Drawing.Font(tvArticles.Font, FontStyle.Bold)
        RootNode.Tag = "Tutorials"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        ' Tutorials and General follow the same pattern as Style Guides: a Tagged bold header,
        ' untagged image-0 entries, then expand and scroll.
        Nodx = RootNode.Nodes.Add("Custom Paper Sizes")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Editing Digital Photos")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Installing a PDF Driver")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Printing to PDF")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Projecting Your Patterns")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'General
        RootNode = tvArticles.Nodes.Add("General  ")
        RootNode.NodeFont = New Drawing.Font(tvArticles.Font, FontStyle.Bold)
        RootNode.Tag = "General"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4

        Nodx = RootNode.Nodes.Add("Common Error Messages")
        Nodx.ImageIndex = 0
        Nodx.SelectedImageIndex = 0

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' On a tree that was empty before the call, Nodes(0) is the childless Welcome header. It
        ' becomes the selected node and raises the selection events.
        tvArticles.SelectedNode = tvArticles.Nodes(0)

    End Sub

    ''' <summary>
    ''' Builds tvFit from four bold headers in this order: Get Fit (3 entries), Measurements (4),
    ''' Draft Fit Garments (2) and Fit Guides (12). Every entry uses image 5 and has no Tag. Every
    ''' header uses image 6 and has a Tag, which is not always the same text as its label.
    ''' </summary>
    Sub SetGetFitTree()

        'Get Fit
        RootNode = tvFit.Nodes.Add("Get Fit ")
        RootNode.Tag = "Get Fit"
        RootNode.NodeFont = New Drawing.Font(tvFit.Font, FontStyle.Bold)  'Style it
        ' Get Fit and Draft Fit Garments set ImageIndex only, while Measurements and Fit Guides
        ' also set SelectedImageIndex to 6.
        RootNode.ImageIndex = 6

        Nodx = RootNode.Nodes.Add("Fit Garment Photos")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Picture Your Fit")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Style Defaults")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Measurements
        RootNode = tvFit.Nodes.Add("Measurements  ")
        RootNode.NodeFont = New Drawing.Font(tvFit.Font, FontStyle.Bold)
        RootNode.Tag = "Measurements"
        RootNode.ImageIndex = 6
        RootNode.SelectedImageIndex = 6

        Nodx = RootNode.Nodes.Add("Intro to Measurements")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5


        Nodx = RootNode.Nodes.Add("Marking the Body")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Taking Measurements")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        ' Bra Cup Size is listed for every build here; nothing in this Sub reads BodyType, unlike
        ' SetStyleSettingsTree.
        Nodx = RootNode.Nodes.Add("Bra Cup Size")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Draft Fit Garments
        RootNode = tvFit.Nodes.Add("Draft Fit Garments  ")
        ' The Tag Fit Garments differs from the label Draft Fit Garments, so code keyed on Tag and
        ' code keyed on Text see different strings for this header.
        RootNode.Tag = "Fit Garments"
        RootNode.NodeFont = New Drawing.Font(tvFit.Font, FontStyle.Bold)
        RootNode.ImageIndex = 6

        Nodx = RootNode.Nodes.Add("Fitting Top")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Fitting Pants")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5


        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        'Fit Guides
        RootNode = tvFit.Nodes.Add("Fit Guides ")
        RootNode.NodeFont = New Drawing.Font(tvFit.Font, FontStyle.Bold)
        RootNode.Tag = "Fit Guides"
        RootNode.ImageIndex = 6
        RootNode.SelectedImageIndex = 6

        ' The twelve Fit Guides entries are added in the order shown, Abdomen through Waist, and
        ' become the last children in the tree.
        Nodx = RootNode.Nodes.Add("Abdomen")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5


        Nodx = RootNode.Nodes.Add("Armscye, Sleeves, Biceps")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Buttocks")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Bust and Bust Darts")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Chest and Shoulder Blades")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Crotch")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Hips and Thighs")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Neck")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Shoulders")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Tummy")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Upper Back")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        Nodx = RootNode.Nodes.Add("Waist")
        Nodx.ImageIndex = 5
        Nodx.SelectedImageIndex = 5

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' On a tree that was empty before the call, Nodes(0) is the Get Fit header, so the initial
        ' selection raises the selection events on a header rather than an entry.
        tvFit.SelectedNode = tvFit.Nodes(0)

    End Sub

    ''' <summary>
    ''' Builds the sewing glossary in tvGlossary. It has 21 bold letter headers, each Tagged with
    ''' its letter, with lower-case terms beneath that never receive a Tag. Terms appear in the
    ''' order of the Add calls; nothing here sorts them.
    ''' </summary>
    Sub SetGlossaryTree()

        'A
        RootNode = tvGlossary.Nodes.Add("A")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "A"
        ' The A header uses image 2; every later letter header uses image 0, and every term uses
        ' image 3 in both states.
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2

        Nodx = RootNode.Nodes.Add("armscye")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("armscye markings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'B
        RootNode = tvGlossary.Nodes.Add("B")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "B"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        ' Terms are listed in call order. This places boning ahead of blunting here, and sleeve
        ' markings ahead of selvage under S.
        Nodx = RootNode.Nodes.Add("back stitch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("ball point needles")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("bar tack")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("basting stitches")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("bias grainline")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("bias binding")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("blind hem")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("boning")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("blunting")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("buttonholes")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'C
        RootNode = tvGlossary.Nodes.Add("C")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "C"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("casing")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("catch stitch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("clean finish")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("clipping seams")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("cutting line")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'D
        RootNode = tvGlossary.Nodes.Add("D")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "D"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("darts")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("dart tucks")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("dart equivalents")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("directional stitching")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'E
        RootNode = tvGlossary.Nodes.Add("E")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "E"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("ease")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("ease stitching")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("edge stitching")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'F
        RootNode = tvGlossary.Nodes.Add("F")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "F"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("facing")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("foldline")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("fusible")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'G
        RootNode = tvGlossary.Nodes.Add("G")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "G"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("gathering")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("godet")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("gored seam")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("grading seams")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("grain")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("grainline")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'H
        RootNode = tvGlossary.Nodes.Add("H")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "H"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("hem")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        ' Variants of a term repeat its stem followed by a spaced hyphen, as in hem - folded.
        ' Because they are added right after the plain term, they sit next to it in the list.
        Nodx = RootNode.Nodes.Add("hem - folded")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("hem - clean finish")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("hem - shirt tail")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'I
        RootNode = tvGlossary.Nodes.Add("I")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "I"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("inseam")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("interfacing")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("interlining")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'K
        RootNode = tvGlossary.Nodes.Add("K")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "K"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("kick pleat")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'L
        RootNode = tvGlossary.Nodes.Add("L")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "L"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("lining")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'M
        RootNode = tvGlossary.Nodes.Add("M")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "M"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("marking methods")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("marking symbols")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("miter")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'N
        RootNode = tvGlossary.Nodes.Add("N")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "N"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("nap")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("non woven fabrics")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("notching seams")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'O
        RootNode = tvGlossary.Nodes.Add("O")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "O"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("overlock stitch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'P
        RootNode = tvGlossary.Nodes.Add("P")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "P"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("placket")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pivot")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pleats")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pleats - box")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pleats - inverted")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pleats - knife")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pleats - trouser")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("pressing")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("princess seams")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'R
        RootNode = tvGlossary.Nodes.Add("R")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "R"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("raw edge")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("reinforcement stitches")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        ' The bracketed abbreviation is part of the node Text, so a lookup by Text must match
        ' right side (RS) exactly, brackets included.
        Nodx = RootNode.Nodes.Add("right side (RS)")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'S
        RootNode = tvGlossary.Nodes.Add("S")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "S"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0


        ' S is the largest glossary letter, with 14 terms from seam allowance to stitch width.
        Nodx = RootNode.Nodes.Add("seam allowance")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("seam finishes")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("seam line")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("seams - flat-felled")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("seams - french")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("seams - mock flat-felled")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("sleeve markings")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("selvage")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("serging")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("slip stitch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("stay stitching")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("stitch in the ditch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("stitch length")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("stitch width")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        'T
        RootNode = tvGlossary.Nodes.Add("T")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "T"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("tailor tacks")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("top stitch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("trimming seams")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("tucks")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'U
        RootNode = tvGlossary.Nodes.Add("U")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "U"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("understitching")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("universal needles")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'W
        RootNode = tvGlossary.Nodes.Add("W")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "W"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("wrong side (WS)")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        'Z
        RootNode = tvGlossary.Nodes.Add("Z")
        RootNode.NodeFont = New Drawing.Font(tvGlossary.Font, FontStyle.Bold)
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("zig zag stitch")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        ' The zipper variants are six consecutive Adds under Z, each a separate leaf term rather
        ' than a child of a common zipper node.
        Nodx = RootNode.Nodes.Add("zippers - centered")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("zippers - exposed")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("zippers - fly")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3


        Nodx = RootNode.Nodes.Add("zippers - invisible")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("zippers - lapped")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        Nodx = RootNode.Nodes.Add("zippers - separating")
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' On a tree that was empty before the call, Nodes(0) is the A header. Setting SelectedNode
        ' raises the selection events once all terms exist.
        tvGlossary.SelectedNode = tvGlossary.Nodes(0)

    End Sub

    ''' <summary>
    ''' Builds tvVideos from two bold headers: Program with 4 videos and Measurements with 13.
    ''' Unlike the other trees, entries carry Integer Tags numbered 0 to 16 without gaps across both
    ''' headers. Each video node therefore has its own number, and these Tags are not strings.
    ''' </summary>
    Sub SetVideosTree()

        RootNode = tvVideos.Nodes.Add("Program  ")
        RootNode.NodeFont = New Drawing.Font(tvVideos.Font, FontStyle.Bold)
        ' The Program header's Tag is the Integer 0, the same value as its first entry, Custom
        ' Paper Sizes, so Tag alone cannot tell them apart; the node's Level or Parent does. The
        ' Measurements header gets the string Meas instead, so code reading header Tags receives
        ' an Integer from one header and a String from the other.
        RootNode.Tag = 0
        RootNode.ImageIndex = 1
        RootNode.SelectedImageIndex = 1

        Nodx = RootNode.Nodes.Add("Custom Paper Sizes")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        ' Program entries take Tags 0 through 3 in display order.
        Nodx.Tag = 0

        Nodx = RootNode.Nodes.Add("Printing")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 1

        Nodx = RootNode.Nodes.Add("Projector Printing")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 2

        Nodx = RootNode.Nodes.Add("Yardage Calculator")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 3

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = tvVideos.Nodes.Add("Measurements  ")
        RootNode.NodeFont = New Drawing.Font(tvVideos.Font, FontStyle.Bold)
        RootNode.ImageIndex = 1
        RootNode.SelectedImageIndex = 1
        RootNode.Tag = "Meas"

        Nodx = RootNode.Nodes.Add("Introduction")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        ' Numbering continues from the Program group: Introduction is 4, and each following entry
        ' adds 1. The tenth entry, Crotch Length, is therefore 4 + 9 = 13, and the last, Bra Cup
        ' Size, is 16. Inserting an entry before the end means renumbering every entry after it to
        ' keep the sequence unbroken.
        Nodx.Tag = 4

        Nodx = RootNode.Nodes.Add("Marking the Body")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 5

        Nodx = RootNode.Nodes.Add("Locating the Waistline")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 6

        Nodx = RootNode.Nodes.Add("Chest Circumference")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 7

        Nodx = RootNode.Nodes.Add("Center Back Length")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 8

        Nodx = RootNode.Nodes.Add("Back Shoulder Width")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 9

        Nodx = RootNode.Nodes.Add("Neck Circumference")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 10

        Nodx = RootNode.Nodes.Add("Waist Circumference")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 11

        Nodx = RootNode.Nodes.Add("Hip Circumference")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 12

        Nodx = RootNode.Nodes.Add("Crotch Length")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 13


        Nodx = RootNode.Nodes.Add("Bicep Circumference")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 14

        Nodx = RootNode.Nodes.Add("Height")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 15

        Nodx = RootNode.Nodes.Add("Bra Cup Size")
        Nodx.ImageIndex = 4
        Nodx.SelectedImageIndex = 4
        Nodx.Tag = 16

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' On a tree that was empty before the call, Nodes(0) is the Program header. The initial
        ' selection is therefore a header whose Tag is the Integer 0.
        tvVideos.SelectedNode = tvVideos.Nodes(0)

    End Sub

End Module
