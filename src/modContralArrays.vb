' Holds module-wide Friend references to the controls of whichever garment, chart, help or output
' form is in use, so shared drafting, printing and summary code can reach them through one fixed
' set of names. Each Load routine copies references from one form's controls into these fields. It
' copies no values, so a read through a field sees the control's live state. Many fields are
' shared by several routines, so the last routine called wins. Any field a routine leaves out
' keeps the earlier form's control, or Nothing if nothing has set it yet.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting

Module modContralArrays

    ''' <summary>
    ''' VB sizes arrays by upper bound, so picMeasPhoto(3) has four slots, 0 to 3.
    ''' LoadMeasurementChartControlArrays fills only 1 to 3 and leaves slot 0 Nothing, so the photos
    ''' are addressed from 1.
    ''' </summary>
    Friend picMeasPhoto(3) As PictureBox
    ''' <summary>
    ''' Five slots, 0 to 4. The measurement chart loader fills 0 to 2 with the body type options, so
    ''' a loop over the full bound meets Nothing at 3 and 4.
    ''' </summary>
    Friend BodyTypeBtns(4) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Seventeen slots, 0 to 16, indexed by measurement rather than by screen order. The
    ''' measurement chart loader fills 0 to 8 and leaves 9 to 16 Nothing.
    ''' </summary>
    Friend txtMeasure(16) As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Assigned only by LoadMeasurementChartControlArrays, and lblCapEase below only by
    ''' LoadActivewearControlArrays, so each refers to its one form or to Nothing.
    ''' </summary>
    Friend cmbBraSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend lblCapEase As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Bound to frmMeasure.chkSeated; the field name differs from the form's control name.
    ''' </summary>
    Friend chkSeatedFigure As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Several loaders point this at their own form's webSummary: measurement, accessories, tops,
    ''' pants, skirt, swimwear and infants. The jumpsuit and activewear loaders leave it on
    ''' whichever form last set it.
    ''' </summary>
    Friend webSummary As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' Shared rich text editor, reassigned by the measurement, help, guide sheet, save and print
    ''' loaders. In help it points at frmHelp.rtfHelp rather than at a control named rtfEdit.
    ''' rtfNotes below is set only by the measurement loader.
    ''' </summary>
    Friend rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend rtfNotes As RichTextBox
    ''' <summary>
    ''' The measurement, help, guide sheet and print loaders each set this link and ctrlPrintSys
    ''' together, from the same form, so the pair always comes from one form. No other loader
    ''' changes either of them.
    ''' </summary>
    Friend ctrlPrintLink As PrintableComponentLink
    Friend ctrlPrintSys As PrintingSystem

    ''' <summary>
    ''' Set from the form's tree of the same name by the tops, jumpsuit, pants, skirt, activewear,
    ''' swimwear and infants loaders.
    ''' </summary>
    Friend tvStyleOptions As System.Windows.Forms.TreeView

    ''' <summary>
    ''' No loader in this module assigns these picture fields, lstCollectionsStyles or
    ''' navbarGarments, so they read as Nothing unless other code sets them.
    ''' </summary>
    Friend picStyle As PictureBox
    Friend picFront As PictureBox
    Friend picBack As PictureBox
    Friend picSwatch As PictureBox
    ''' <summary>
    ''' Each garment loader binds picStyleFront and picStyleBack to its form's picStylePicFront and
    ''' picStylePicBack: tops, jumpsuit, pants, skirt, activewear, swimwear and infants.
    ''' </summary>
    Friend picStyleFront As PictureBox
    Friend picStyleBack As PictureBox
    Friend lstCollectionsStyles As DevExpress.XtraEditors.ImageListBoxControl
    Friend navbarGarments As NavBarControl

    ''' <summary>
    ''' Thirty-two slots, indices 0 to 31, because the declared number is the upper bound. Every
    ''' slot starts as Nothing.
    ''' </summary>
    Friend StyleBtns(31) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Main drawing control. Most garment loaders set it to their form's CAD1, but the full screen
    ''' and print loaders set it to that form's CADAll instead. After those calls, drawing through
    ''' CAD1 draws on the CADAll control.
    ''' </summary>
    Friend CAD1 As CADEngine.NET.CADControl

    ''' <summary>
    ''' Six slots, 0 to 5, all Nothing until assigned.
    ''' </summary>
    Friend cmbBraStretch(5) As ComboBoxEdit
    ''' <summary>
    ''' The body and style combos from here on are bound per garment. A loader whose form has no
    ''' matching control leaves the field on the previous form's combo.
    ''' </summary>
    Friend cmbFNeckDepth As ComboBoxEdit
    Friend cmbBNeckDepth As ComboBoxEdit
    Friend cmbNeckPoint As ComboBoxEdit
    Friend cmbNeckWidth As ComboBoxEdit
    Friend cmbCfLength As ComboBoxEdit
    Friend cmbPantWaistEase As ComboBoxEdit
    Friend cmbPantHipEase As ComboBoxEdit
    Friend cmbButton As ComboBoxEdit
    Friend cmbNumButtons As ComboBoxEdit
    Friend cmbFLDartLength As ComboBoxEdit
    Friend cmbBLDartLength As ComboBoxEdit
    Friend cmbFUDartLength As ComboBoxEdit
    Friend cmbBUDartLength As ComboBoxEdit
    Friend cmbFDartPosition As ComboBoxEdit
    Friend cmbBDartPosition As ComboBoxEdit
    ''' <summary>
    ''' cmbFTorsoDartPosition is set only by the tops loader. cmbBTorsoDartPosition is set by the
    ''' tops, jumpsuit, activewear and defaults loaders. Both come from form controls named with Pos
    ''' rather than Position.
    ''' </summary>
    Friend cmbFTorsoDartPosition As ComboBoxEdit
    Friend cmbBTorsoDartPosition As ComboBoxEdit
    Friend cmbDartWidth As ComboBoxEdit
    Friend cmbBodiceGathers As ComboBoxEdit

    Friend cmbTorsoCir As ComboBoxEdit
    Friend cmbSideArmPoint As ComboBoxEdit
    Friend cmbSideWaistPoint As ComboBoxEdit
    Friend cmbSideHipPoint As ComboBoxEdit
    Friend cmbShoulderLength As ComboBoxEdit
    Friend cmbArmhole As ComboBoxEdit
    Friend cmbShoulderHeight As ComboBoxEdit
    Friend cmbDartOverride As ComboBoxEdit
    Friend cmbShoulderPoint As ComboBoxEdit
    ''' <summary>
    ''' cmbBraBustDepth and the bra and bust shaping combos below it (cmbBraBustCir, cmbBraBustPt,
    ''' cmbBustRadius, cmbBustCurve, cmbBustMound) are assigned only by LoadDefaultsControlArrays.
    ''' </summary>
    Friend cmbBraBustDepth As ComboBoxEdit
    Friend cmbBustDepth As ComboBoxEdit
    Friend cmbBustPt As ComboBoxEdit
    Friend cmbBraBustCir As ComboBoxEdit
    Friend cmbBraBustPt As ComboBoxEdit
    Friend cmbBustRadius As ComboBoxEdit
    Friend cmbBustCurve As ComboBoxEdit
    Friend cmbBustMound As ComboBoxEdit
    Friend cmbFYokeDepth As ComboBoxEdit
    Friend cmbBYokeDepth As ComboBoxEdit

    Friend cmbCfWaistDepth As ComboBoxEdit
    Friend cmbCbWaistDepth As ComboBoxEdit

    ''' <summary>
    ''' cmbTummyAdj is set by the tops and defaults loaders. cmbLength is set by every garment
    ''' loader and by accessories, so it almost always points at the most recently loaded form.
    ''' </summary>
    Friend cmbTummyAdj As ComboBoxEdit
    Friend cmbLength As ComboBoxEdit
    Friend cmbBlousing As ComboBoxEdit
    Friend cmbRaiseWaist As ComboBoxEdit
    Friend cmbHipDepth As ComboBoxEdit
    Friend cmbHipShape As ComboBoxEdit
    ''' <summary>
    ''' Only the skirt loader assigns cmbKickPleat, and only the infants loader assigns cmbElastic.
    ''' </summary>
    Friend cmbKickPleat As ComboBoxEdit
    Friend cmbInseamLength As ComboBoxEdit
    Friend cmbWaistband As ComboBoxEdit
    Friend cmbElastic As ComboBoxEdit
    Friend cmbHemCir As ComboBoxEdit
    Friend cmbKneeWidth As ComboBoxEdit
    Friend cmbKneeDepth As ComboBoxEdit
    ''' <summary>
    ''' cmbPantKneeDepth comes only from the defaults form. cmbKneeDepth is set by the jumpsuit,
    ''' pants, activewear and defaults loaders.
    ''' </summary>
    Friend cmbPantKneeDepth As ComboBoxEdit
    ''' <summary>
    ''' The pants loader sets this to frmPants.cmbFlare, the same control as cmbFlare, so a change
    ''' through either field changes one combo. The activewear loader binds it to that form's own
    ''' cmbPantFlare.
    ''' </summary>
    Friend cmbPantFlare As ComboBoxEdit

    Friend cmbLPocketWidth As ComboBoxEdit
    Friend cmbLPocketHeight As ComboBoxEdit
    Friend cmbUPocketWidth As ComboBoxEdit
    Friend cmbUPocketHeight As ComboBoxEdit
    Friend cmbUFlapHeight As ComboBoxEdit
    Friend cmbUFlapWidth As ComboBoxEdit
    Friend cmbLFlapHeight As ComboBoxEdit
    Friend cmbLFlapWidth As ComboBoxEdit
    Friend cmbPktDepth As ComboBoxEdit
    Friend cmbPktOpen As ComboBoxEdit
    Friend cmbPktBag As ComboBoxEdit
    ''' <summary>
    ''' Loaders fill cmbSleeveHemCir from a form control named cmbSleeveHem, and cmbSleeveCapHeight
    ''' from one named cmbSleeveCap. Search by the form name when tracing these.
    ''' </summary>
    Friend cmbSleeveHemCir As ComboBoxEdit
    Friend cmbSleeveCuffWidth As ComboBoxEdit
    Friend cmbSleeveCuffLength As ComboBoxEdit
    Friend cmbSleeveCapHeight As ComboBoxEdit
    Friend cmbSleeveLength As ComboBoxEdit
    Friend cmbSleeveHemWidth As ComboBoxEdit
    Friend cmbSleeveGathers As ComboBoxEdit
    Friend cmbSleeveFlare As ComboBoxEdit
    Friend cmbSleeveElbowCir As ComboBoxEdit
    Friend cmbSleeveElbowDepth As ComboBoxEdit
    Friend cmbSleevePleatWidth As ComboBoxEdit
    Friend cmbCollarBandWidth As ComboBoxEdit
    Friend cmbCollar As ComboBoxEdit
    Friend cmbCollarPoints As ComboBoxEdit
    Friend cmbCollarSpread As ComboBoxEdit
    ''' <summary>
    ''' The notch, lapel and peak combos are assigned only by the tops loader.
    ''' </summary>
    Friend cmbNotchWidth As ComboBoxEdit
    Friend cmbNotchDepth As ComboBoxEdit
    Friend cmbNotchPoint As ComboBoxEdit
    Friend cmbLapelAngle As ComboBoxEdit
    Friend cmbLapelWidth As ComboBoxEdit
    Friend cmbPeakDepth As ComboBoxEdit
    Friend cmbNotchAngle As ComboBoxEdit
    ''' <summary>
    ''' cmbSsMove, cmbCfDrop, cmbCbDrop and cmbSsDrop are set by the pants, skirt and defaults
    ''' loaders. cmbFCrotchExt and cmbBCrotchExt are set by the jumpsuit, pants, activewear,
    ''' defaults and infants loaders.
    ''' </summary>
    Friend cmbSsMove As ComboBoxEdit
    Friend cmbCfDrop As ComboBoxEdit
    Friend cmbCbDrop As ComboBoxEdit
    Friend cmbSsDrop As ComboBoxEdit
    Friend cmbFCrotchExt As ComboBoxEdit
    Friend cmbBCrotchExt As ComboBoxEdit

    ''' <summary>
    ''' Each button array is declared by upper bound, so FNeckBtns(40) holds 41 elements, indices 0
    ''' to 40. Every element starts as Nothing until assigned.
    ''' </summary>
    Friend FNeckBtns(40) As DevExpress.XtraEditors.CheckEdit
    Friend BNeckBtns(15) As DevExpress.XtraEditors.CheckEdit
    Friend UClosureBtns(20) As DevExpress.XtraEditors.CheckEdit
    Friend LClosureBtns(23) As DevExpress.XtraEditors.CheckEdit
    Friend BClosureBtns(21) As DevExpress.XtraEditors.CheckEdit
    Friend UFDartBtns(15) As DevExpress.XtraEditors.CheckEdit
    Friend UBDartBtns(10) As DevExpress.XtraEditors.CheckEdit
    Friend UFYokeBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend HemSweepBtns(12) As DevExpress.XtraEditors.CheckEdit
    Friend WaistFitBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend LPockets(12) As DevExpress.XtraEditors.CheckEdit
    Friend UPockets(20) As DevExpress.XtraEditors.CheckEdit
    Friend LDartBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend ULengthBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend DressSkirtBtns(18) As DevExpress.XtraEditors.CheckEdit
    Friend MidriffBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend KimonoStyleBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend FWaistShapeBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend BWaistShapeBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend PeplumBtns(9) As DevExpress.XtraEditors.CheckEdit
    Friend CbStyleBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend LiningBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend PanelBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend PantStyleBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend PantLegCutBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtYokeBtns(7) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtFlounceBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend InsetBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend TierBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend GoreBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend WrapShapeBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend JacketLengthBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend SheathLengthBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend PantLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend JumpsuitLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend FCrotchBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend BCrotchBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend CrotchCutBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend WaistBtns(12) As DevExpress.XtraEditors.CheckEdit
    Friend PantLegStyleBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveBtns(37) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveSeamBtns(10) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveHemShapeBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveLengthBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveCuffBtns(24) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveRaglanBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveGodetBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend SleevePlacketBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend SleevePleatBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend CollarBtns(41) As DevExpress.XtraEditors.CheckEdit
    Friend CollarStyleBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend CollarShawlBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend CollarShawlNotchBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend CollarNotchBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend CollarRollBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend UFlapBtns(14) As DevExpress.XtraEditors.CheckEdit
    Friend LFlapBtns(14) As DevExpress.XtraEditors.CheckEdit
    Friend FTorsoDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend BTorsoDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend FWaistDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend BWaistDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend CorsetTabBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend NeckFinishBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend HemBtns(10) As DevExpress.XtraEditors.CheckEdit
    Friend PantHemBtns(12) As DevExpress.XtraEditors.CheckEdit
    Friend HemShapeBtns(12) As DevExpress.XtraEditors.CheckEdit
    Friend GodetStyleBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend ArmShapeBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend NeckShapeBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend CrotchShapeBtns(2) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Six slots, 0 to 5. The defaults loader fills 0 to 4 from optBraShape0 to optBraShape4, and
    ''' slot 5 stays Nothing.
    ''' </summary>
    Friend BraCupShapeBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend SilhouetteBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend LeotardLegCutBtns(7) As DevExpress.XtraEditors.CheckEdit
    Friend LeotardStyleBtns(7) As DevExpress.XtraEditors.CheckEdit
    Friend PantyBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend PantyLegBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend BraStyleBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend LowerBraBandBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend StrapBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend UpperCupBtns(4) As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Set by the pants, skirt and defaults loaders.
    ''' </summary>
    Friend cmbLowWaist As ComboBoxEdit
    ''' <summary>
    ''' Set by every garment loader and by accessories, but not by the measurement, help, defaults,
    ''' save or print loaders. After one of those runs, cmbSeams still names the previous garment
    ''' form's control.
    ''' </summary>
    Friend cmbSeams As ComboBoxEdit

    Friend cmbFacings As ComboBoxEdit
    Friend cmbHems As ComboBoxEdit
    Friend cmbBustCupAdj As ComboBoxEdit
    Friend cmbCfExtension As ComboBoxEdit
    Friend cmbCbExtension As ComboBoxEdit

    Friend cmbFlare As ComboBoxEdit
    Friend cmbFlareDepth As ComboBoxEdit
    Friend cmbPleatWidth As ComboBoxEdit
    Friend cmbNumPleats As ComboBoxEdit
    ''' <summary>
    ''' The pants and skirt loaders both bind this to their form's cmbYokeDepth. Each also aliases
    ''' other yoke fields to that same control.
    ''' </summary>
    Friend cmbYokeDepth As ComboBoxEdit
    Friend cmbSkirtGathers As ComboBoxEdit
    Friend cmbPanelWidth As ComboBoxEdit
    Friend cmbSkirtYokeDepth As ComboBoxEdit
    Friend cmbGodetHeight As ComboBoxEdit
    Friend cmbGodetWidth As ComboBoxEdit
    Friend cmbRuffleWidth As ComboBoxEdit
    Friend cmbRuffleGathers As ComboBoxEdit

    Friend cmbPointDepth As ComboBoxEdit

    ''' <summary>
    ''' Set by the pants and activewear loaders. It is a different field from cmbSleeveCuffWidth.
    ''' </summary>
    Friend cmbCuffWidth As ComboBoxEdit

    Friend cmbFHemDepth As ComboBoxEdit
    Friend cmbBHemDepth As ComboBoxEdit
    ''' <summary>
    ''' The tops, jumpsuit, pants, skirt and activewear loaders set chest, waist and hip ease. The
    ''' infants loader sets only chest and crotch ease, so waist and hip ease keep the previous
    ''' form's combos. Crotch ease also comes from the jumpsuit, pants and activewear forms.
    ''' </summary>
    Friend cmbChestEase As ComboBoxEdit
    Friend cmbHipEase As ComboBoxEdit
    Friend cmbWaistEase As ComboBoxEdit
    Friend cmbCrotchEase As ComboBoxEdit
    Friend cmbSheathLength As ComboBoxEdit
    Friend cmbYokeGathers As ComboBoxEdit

    Friend chkCfBoxPleat As CheckEdit
    Friend chkCbBoxPleat As CheckEdit
    Friend chkSfBoxPleat As CheckEdit
    Friend chkLacingAdj As CheckEdit
    Friend chkFKickPleat As CheckEdit
    Friend chkBKickPleat As CheckEdit
    Friend chkBeltFront As CheckEdit
    Friend chkBeltBack As CheckEdit
    ''' <summary>
    ''' Bound by the pants and defaults loaders.
    ''' </summary>
    Friend chkWildCut As CheckEdit
    Friend cmbPantHemMove As ComboBoxEdit
    Friend cmbBodiceLength As ComboBoxEdit
    Friend cmbTrainLength As ComboBoxEdit
    Friend cmbSkirtLength As ComboBoxEdit
    ''' <summary>
    ''' Set only by the skirt loader, and from frmSkirts.cmbYokeDepth rather than from a control of
    ''' its own name.
    ''' </summary>
    Friend cmbLYokeDepth As ComboBoxEdit
    Friend txtTrainLength As FocusedTextBox.FocusedTextBox
    Friend txtSleeveLength As FocusedTextBox.FocusedTextBox
    Friend txtSleeveHemCir As FocusedTextBox.FocusedTextBox
    Friend chkFYoke As CheckEdit
    Friend chkBYoke As CheckEdit
    Friend chkSkortPanel As CheckEdit
    Friend chkCollarBand As CheckEdit
    Friend chkFWaistPleats As CheckEdit
    Friend chkBWaistPleats As CheckEdit
    ''' <summary>
    ''' These three buttons are assigned only by the activewear loader, together with lblCapEase.
    ''' </summary>
    Friend cmdCapReset As SimpleButton
    Friend cmdCapUp As SimpleButton
    Friend cmdCapDown As SimpleButton
    Friend chkMastectomy As CheckEdit
    Friend chkNursing As CheckEdit
    Friend chkZeroEase As CheckEdit
    Friend chkCasing As CheckEdit
    Friend chkPrincessCut As CheckEdit
    ''' <summary>
    ''' chkCrotchPanel is bound by the activewear and swimwear loaders.
    ''' </summary>
    Friend chkCrotchPanel As CheckEdit
    Friend cmbBraHeight As ComboBoxEdit
    Friend cmbUnderarmHeight As ComboBoxEdit
    Friend cmbCfHeight As ComboBoxEdit
    Friend cmbCfWidth As ComboBoxEdit
    Friend cmbCbHeight As ComboBoxEdit
    Friend cmbBraBand As ComboBoxEdit
    Friend cmbFStrapOffset As ComboBoxEdit
    Friend cmbBStrapOffset As ComboBoxEdit
    ''' <summary>
    ''' cmbStretch follows every garment loader. cmbPantyStretch is bound only by the swimwear
    ''' loader.
    ''' </summary>
    Friend cmbStretch As ComboBoxEdit
    Friend cmbPantyStretch As ComboBoxEdit
    ''' <summary>
    ''' cmbCrotchWidth is set by the activewear, swimwear and infants loaders. cmbStrapWidth is set
    ''' by the accessories and swimwear loaders.
    ''' </summary>
    Friend cmbCrotchWidth As ComboBoxEdit
    Friend cmbStrapWidth As ComboBoxEdit
    ''' <summary>
    ''' The pants loader sets all six group boxes. The skirt loader sets only grpDarts, grpStretch
    ''' and grpPockets, so grpHemSettings, grpCrotchShape and grpYoke keep their frmPants controls
    ''' after a skirt load that follows a pants load.
    ''' </summary>
    Friend grpHemSettings As DevExpress.XtraEditors.GroupControl
    Friend grpDarts As DevExpress.XtraEditors.GroupControl
    Friend grpStretch As DevExpress.XtraEditors.GroupControl
    Friend grpPockets As DevExpress.XtraEditors.GroupControl
    Friend grpCrotchShape As DevExpress.XtraEditors.GroupControl
    Friend grpYoke As DevExpress.XtraEditors.GroupControl

    ''' <summary>
    ''' Eleven slots each, 0 to 10, all Nothing until assigned.
    ''' </summary>
    Friend cmbPocket(10) As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbPocketHeight(10) As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbPocketWidth(10) As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' cmbWidth, cmbHeight, cmbCircum and cmbDepth, together with cmbStrapLength further down, are
    ''' bound only by the accessories loader.
    ''' </summary>
    Friend cmbWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbCircum As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbDepth As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' cmbFootLength, chkLapShoulder and cmbPantLength further down are set only by the infants
    ''' loader.
    ''' </summary>
    Friend cmbFootLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend chkLapShoulder As DevExpress.XtraEditors.CheckEdit
    Friend chkFooties As DevExpress.XtraEditors.CheckEdit
    Friend chkSnapCrotch As DevExpress.XtraEditors.CheckEdit
    Friend cmbPantLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbHemWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbAWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbALength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbAHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbADiameter As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbADepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbAHead As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbStrapLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbACircum As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbOpenHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbOpenWidth As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Secondary drawing controls, set by every garment loader and by the save and print loaders.
    ''' </summary>
    Friend CAD2 As CADEngine.NET.CADControl
    Friend CAD3 As CADEngine.NET.CADControl
    ''' <summary>
    ''' The pocket drawing controls are set by the tops, jumpsuit, pants, skirt and infants loaders,
    ''' but not by the activewear or swimwear ones.
    ''' </summary>
    Friend CADUPocket As CADEngine.NET.CADControl
    Friend CADLPocket As CADEngine.NET.CADControl
    Friend CADPocket As CADEngine.NET.CADControl
    ''' <summary>
    ''' The full screen loader sets CADAll, CADTorso, CADCollar, CADSleeve, CADLower and CADFacing.
    ''' The save loader resets only CADAll.
    ''' </summary>
    Friend CADAll As CADEngine.NET.CADControl
    Friend CADTorso As CADEngine.NET.CADControl
    Friend CADCollar As CADEngine.NET.CADControl
    ''' <summary>
    ''' The tops, jumpsuit, activewear, swimwear and infants loaders also set CADSleeve and
    ''' CADCollar, replacing the full screen form's controls.
    ''' </summary>
    Friend CADSleeve As CADEngine.NET.CADControl
    Friend CADLower As CADEngine.NET.CADControl
    Friend CADFacing As CADEngine.NET.CADControl
    ''' <summary>
    ''' The arm spin edits are set by the tops, jumpsuit, activewear, swimwear, infants and defaults
    ''' loaders. The two arm reset buttons are set by all of those except defaults.
    ''' </summary>
    Friend seBArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend seBArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend seFArmLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend btnFArmReset As DevExpress.XtraEditors.SimpleButton
    Friend btnBArmReset As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' The neck spin edits and neck reset buttons are set by the tops, jumpsuit, activewear,
    ''' swimwear and infants loaders. The defaults loader leaves them unchanged.
    ''' </summary>
    Friend seBNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend seBNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend seFNeckLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend seFNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend btnFNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The defaults loader sets the four pant spin edits but not btnFPantReset or btnBPantReset.
    ''' After it runs, those buttons still refer to the last form that set them.
    ''' </summary>
    Friend seBPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend seBPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend seFPantLeftRight As DevExpress.XtraEditors.SpinEdit
    Friend seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend btnFPantReset As DevExpress.XtraEditors.SimpleButton
    Friend btnBPantReset As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Four or five slots each, by upper bound, all Nothing until assigned.
    ''' </summary>
    Friend NumSeamsBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend BraSeamBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend BraClosureBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend BraBackBtns(3) As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Set by the tops, pants, skirt, swimwear and infants loaders.
    ''' </summary>
    Friend webDefaults As System.Windows.Forms.WebBrowser
    Friend rtfGS As DevExpress.XtraRichEdit.RichEditControl

    '*** Menu Load arrays ***
    Friend tvContents As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Together with tvContents above, LoadHelpControlArrays fills each of these trees from
    ''' frmHelp's tree of the same name, except tvClasses. webArticles, webDictionary and
    ''' ctrlGSPrintLink get no assignment in this module.
    ''' </summary>
    Friend tvFit As System.Windows.Forms.TreeView
    Friend tvGlossary As System.Windows.Forms.TreeView
    Friend tvIndex As System.Windows.Forms.TreeView
    Friend tvSettings As System.Windows.Forms.TreeView
    Friend tvArticles As System.Windows.Forms.TreeView
    Friend tvVideos As System.Windows.Forms.TreeView
    Friend tvClasses As System.Windows.Forms.TreeView
    Friend webArticles As System.Windows.Forms.WebBrowser
    Friend webDictionary As System.Windows.Forms.WebBrowser
    Friend ctrlGSPrintLink As PrintableComponentLink

    ''' <summary>
    ''' No loader in this module binds these toolbar items.
    ''' </summary>
    Friend tbHome As BarButtonItem
    Friend tbCharts As BarButtonItem
    Friend tbDefaults As BarButtonItem
    Friend tbSave As BarButtonItem
    Friend tbPrint As BarButtonItem
    Friend tbGuideSheet As BarButtonItem
    Friend tbSloper As BarButtonItem
    Friend tbHelp As BarButtonItem
    Friend tbZoomAll As BarButtonItem
    Friend tbZoomWin As BarButtonItem
    Friend tbFullScreen As BarButtonItem
    Friend tbDecimal As BarButtonItem
    Friend tbEase As BarButtonItem

    ''' <summary>
    ''' Binds the measurement chart form: its photos, body type options, measurement text boxes, bra
    ''' size, seated check, summary browser, editors and print pair. Shared fields set here
    ''' (webSummary, rtfEdit and the print pair) are taken over by the next loader that sets them.
    ''' </summary>
    Sub LoadMeasurementChartControlArrays()

        ' Photos occupy slots 1 to 3, matching the number in each control's name.
        picMeasPhoto(1) = frmMeasure.picPhoto1
        picMeasPhoto(2) = frmMeasure.picPhoto2
        picMeasPhoto(3) = frmMeasure.picPhoto3

        BodyTypeBtns(0) = frmMeasure.optBodyType0
        BodyTypeBtns(1) = frmMeasure.optBodyType1
        BodyTypeBtns(2) = frmMeasure.optBodyType2

        ' txtMeasure slots follow the measurement, not the order of the lines. Here chest, Cb,
        ' back width and neck take 0 to 3.
        txtMeasure(0) = frmMeasure.txtChest
        txtMeasure(1) = frmMeasure.txtCb
        txtMeasure(2) = frmMeasure.txtBWidth
        txtMeasure(3) = frmMeasure.txtNeck

        txtMeasure(5) = frmMeasure.txtWaist
        txtMeasure(6) = frmMeasure.txtHip
        txtMeasure(7) = frmMeasure.txtCrotchLength
        ' Bicep is placed in slot 4 after waist, hip and crotch length take 5 to 7. Each
        ' assignment stands alone, so the line order has no effect on the result.
        txtMeasure(4) = frmMeasure.txtBicep
        txtMeasure(8) = frmMeasure.txtHeight

        cmbBraSize = frmMeasure.cmbBraSize
        chkSeatedFigure = frmMeasure.chkSeated
        webSummary = frmMeasure.webSummary
        rtfEdit = frmMeasure.rtfEdit
        rtfNotes = frmMeasure.rtfNotes

        ' The link and the printing system come from the same form, which keeps them paired.
        ctrlPrintLink = frmMeasure.PrintableComponentLink1
        ctrlPrintSys = frmMeasure.PrintingSystem1

    End Sub

    ''' <summary>
    ''' Binds the help trees, the help editor and the help form's print pair. No garment or drawing
    ''' field is changed.
    ''' </summary>
    Sub LoadHelpControlArrays()

        tvContents = frmHelp.tvContents
        tvIndex = frmHelp.tvIndex
        tvSettings = frmHelp.tvSettings
        tvArticles = frmHelp.tvArticles
        tvVideos = frmHelp.tvVideos
        tvGlossary = frmHelp.tvGlossary
        tvFit = frmHelp.tvFit

        ' The shared editor field takes the help form's rtfHelp control, so later code using
        ' rtfEdit works on the help text.
        rtfEdit = frmHelp.rtfHelp

        ctrlPrintLink = frmHelp.PrintableComponentLink1
        ctrlPrintSys = frmHelp.PrintingSystem1

    End Sub
    ''' <summary>
    ''' Binds only the editor and the print pair. Every other field, including the drawing and
    ''' summary controls, keeps its previous reference.
    ''' </summary>
    Sub LoadGuideSheetControlArrays()

        rtfEdit = frmGuideSheet.rtfEdit

        ctrlPrintLink = frmGuideSheet.PrintableComponentLink1
        ctrlPrintSys = frmGuideSheet.PrintingSystem1

    End Sub
    ''' <summary>
    ''' Binds one drawing control, the summary browser and the accessory size combos. The
    ''' tops-specific fields keep their earlier forms.
    ''' </summary>
    Sub LoadAccessoriesControlArrays()

        CAD1 = frmAccessories.CAD1
        webSummary = frmAccessories.webSummary

        cmbSeams = frmAccessories.cmbSeams
        cmbLength = frmAccessories.cmbLength
        cmbWidth = frmAccessories.cmbWidth
        cmbHeight = frmAccessories.cmbHeight
        cmbCircum = frmAccessories.cmbCircum
        cmbDepth = frmAccessories.cmbDepth
        cmbStrapWidth = frmAccessories.cmbStrapWidth
        cmbStrapLength = frmAccessories.cmbStrapLength

    End Sub
    ''' <summary>
    ''' Binds the six full screen drawing controls. CAD1 and CADAll both receive
    ''' frmFullScreen.CADAll, so after this call they are the same control.
    ''' </summary>
    Sub LoadFullScreenArrays()

        CAD1 = frmFullScreen.CADAll
        CADAll = frmFullScreen.CADAll
        CADTorso = frmFullScreen.CADTorso
        CADCollar = frmFullScreen.CADCollar
        CADSleeve = frmFullScreen.CADSleeve
        CADLower = frmFullScreen.CADLower
        CADFacing = frmFullScreen.CADFacing

    End Sub
    ''' <summary>
    ''' Binds the tops form: summary and defaults browsers, seven drawing controls, style pictures
    ''' and tree, and the body, dart, sleeve, collar, pocket and ease combos. It also binds the neck
    ''' and arm spin edits with their reset buttons. Pant-only fields keep their earlier forms.
    ''' </summary>
    Sub LoadTopsControlArrays()

        webSummary = frmTops.webSummary
        webDefaults = frmTops.webDefaults

        CAD1 = frmTops.CAD1
        CAD2 = frmTops.CAD2
        CAD3 = frmTops.CAD3
        CADSleeve = frmTops.CADSleeve
        CADCollar = frmTops.CADCollar
        CADUPocket = frmTops.CADUPocket
        CADLPocket = frmTops.CADLPocket

        ' The form's picture controls are named picStylePicFront and picStylePicBack.
        picStyleFront = frmTops.picStylePicFront
        picStyleBack = frmTops.picStylePicBack
        tvStyleOptions = frmTops.tvStyleOptions

        cmbStretch = frmTops.cmbStretch
        cmbFNeckDepth = frmTops.cmbFNeckDepth
        cmbBNeckDepth = frmTops.cmbBNeckDepth
        cmbNeckPoint = frmTops.cmbNeckPoint
        cmbNeckWidth = frmTops.cmbNeckWidth

        cmbRaiseWaist = frmTops.cmbRaiseWaist
        cmbFYokeDepth = frmTops.cmbFYokeDepth
        cmbBYokeDepth = frmTops.cmbBYokeDepth
        cmbFLDartLength = frmTops.cmbFLDartLength
        cmbBLDartLength = frmTops.cmbBLDartLength
        cmbFUDartLength = frmTops.cmbFUDartLength
        cmbBUDartLength = frmTops.cmbBUDartLength
        ' Only this loader sets cmbFTorsoDartPosition.
        cmbFTorsoDartPosition = frmTops.cmbFTorsoDartPos
        cmbBTorsoDartPosition = frmTops.cmbBTorsoDartPos

        cmbDartWidth = frmTops.cmbDartWidth

        cmbSideArmPoint = frmTops.cmbSideArmPoint
        cmbSideWaistPoint = frmTops.cmbSideWaistPoint
        cmbSideHipPoint = frmTops.cmbSideHipPoint
        cmbArmhole = frmTops.cmbArmhole
        cmbTummyAdj = frmTops.cmbTummyAdj
        cmbShoulderHeight = frmTops.cmbShoulderHeight
        cmbShoulderPoint = frmTops.cmbShoulderPoint
        cmbShoulderLength = frmTops.cmbShoulderLength
        cmbDartOverride = frmTops.cmbDartOverride
        cmbBustDepth = frmTops.cmbBustDepth
        cmbBustPt = frmTops.cmbBustPt
        cmbFlareDepth = frmTops.cmbFlareDepth
        cmbLength = frmTops.cmbLength
        cmbHipDepth = frmTops.cmbHipDepth
        cmbButton = frmTops.cmbButton
        cmbCfLength = frmTops.cmbCfLength
        cmbBlousing = frmTops.cmbBlousing
        cmbRaiseWaist = frmTops.cmbRaiseWaist
        cmbUPocketWidth = frmTops.cmbUPocketWidth
        cmbUPocketHeight = frmTops.cmbUPocketHeight
        cmbLPocketWidth = frmTops.cmbLPocketWidth
        cmbLPocketHeight = frmTops.cmbLPocketHeight
        cmbPktDepth = frmTops.cmbPktDepth
        cmbPktOpen = frmTops.cmbPktOpen
        cmbPktBag = frmTops.cmbPktBag
        ' The sleeve hem and cap fields take the form's cmbSleeveHem and cmbSleeveCap controls.
        cmbSleeveHemCir = frmTops.cmbSleeveHem
        cmbSleeveCuffWidth = frmTops.cmbSleeveCuffWidth
        cmbSleeveCapHeight = frmTops.cmbSleeveCap
        cmbSleeveLength = frmTops.cmbSleeveLength
        cmbSleeveElbowCir = frmTops.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmTops.cmbSleeveElbowDepth
        cmbCollar = frmTops.cmbCollar
        cmbNotchWidth = frmTops.cmbNotchWidth
        cmbNotchDepth = frmTops.cmbNotchDepth
        cmbNotchPoint = frmTops.cmbNotchPoint
        cmbNotchAngle = frmTops.cmbNotchAngle
        cmbLapelAngle = frmTops.cmbLapelAngle
        cmbLapelWidth = frmTops.cmbLapelWidth
        cmbPeakDepth = frmTops.cmbPeakDepth
        cmbCfExtension = frmTops.cmbCfExtension
        cmbCbExtension = frmTops.cmbCbExtension
        cmbFlare = frmTops.cmbFlare

        cmbChestEase = frmTops.cmbChestEase
        cmbWaistEase = frmTops.cmbWaistEase
        cmbHipEase = frmTops.cmbHipEase

        cmbSeams = frmTops.cmbSeams
        cmbCollarBandWidth = frmTops.cmbCollarBandWidth

        ' The neck and arm spin edits and the reset buttons are bound as matched front and back
        ' sets from the same form.
        seBNeckUpDown = frmTops.seBNeckUpDown
        seBNeckLeftRight = frmTops.seBNeckLeftRight

        seFNeckUpDown = frmTops.seFNeckUpDown
        seFNeckLeftRight = frmTops.seFNeckLeftRight

        btnFNeckReset = frmTops.btnFNeckReset
        btnBNeckReset = frmTops.btnBNeckReset

        seBArmUpDown = frmTops.seBArmUpDown
        seBArmLeftRight = frmTops.seBArmLeftRight

        seFArmUpDown = frmTops.seFArmUpDown
        seFArmLeftRight = frmTops.seFArmLeftRight

        btnFArmReset = frmTops.btnFArmReset
        btnBArmReset = frmTops.btnBArmReset


    End Sub
    ''' <summary>
    ''' Binds the jumpsuit form much as the tops loader does, adding crotch, knee, hip shape and
    ''' godet fields. It does not set webSummary or webDefaults, so they keep the last form that set
    ''' them. It sets only the back torso dart position.
    ''' </summary>
    Sub LoadJumpsuitControlArrays()

        CAD1 = frmJumpsuits.CAD1
        CAD2 = frmJumpsuits.CAD2
        CAD3 = frmJumpsuits.CAD3
        CADSleeve = frmJumpsuits.CADSleeve
        CADCollar = frmJumpsuits.CADCollar
        CADUPocket = frmJumpsuits.CADUPocket
        CADLPocket = frmJumpsuits.CADLPocket

        tvStyleOptions = frmJumpsuits.tvStyleOptions
        picStyleFront = frmJumpsuits.picStylePicFront
        picStyleBack = frmJumpsuits.picStylePicBack
        cmbStretch = frmJumpsuits.cmbStretch
        cmbFNeckDepth = frmJumpsuits.cmbFNeckDepth
        cmbBNeckDepth = frmJumpsuits.cmbBNeckDepth
        cmbNeckPoint = frmJumpsuits.cmbNeckPoint
        cmbNeckWidth = frmJumpsuits.cmbNeckWidth
        cmbButton = frmJumpsuits.cmbButton

        cmbFLDartLength = frmJumpsuits.cmbFLDartLength
        cmbBLDartLength = frmJumpsuits.cmbBLDartLength
        cmbFUDartLength = frmJumpsuits.cmbFUDartLength
        cmbBUDartLength = frmJumpsuits.cmbBUDartLength

        cmbBTorsoDartPosition = frmJumpsuits.cmbBTorsoDartPos

        cmbSideArmPoint = frmJumpsuits.cmbSideArmPoint
        cmbSideWaistPoint = frmJumpsuits.cmbSideWaistPoint
        cmbSideHipPoint = frmJumpsuits.cmbSideHipPoint
        cmbShoulderLength = frmJumpsuits.cmbShoulderLength
        cmbShoulderPoint = frmJumpsuits.cmbShoulderPoint
        cmbCfLength = frmJumpsuits.cmbCfLength
        cmbArmhole = frmJumpsuits.cmbArmhole
        cmbShoulderHeight = frmJumpsuits.cmbShoulderHeight
        cmbDartOverride = frmJumpsuits.cmbDartOverride

        cmbCfExtension = frmJumpsuits.cmbCfExtension
        cmbCbExtension = frmJumpsuits.cmbCbExtension

        cmbBustDepth = frmJumpsuits.cmbBustDepth
        cmbBustPt = frmJumpsuits.cmbBustPt
        cmbFYokeDepth = frmJumpsuits.cmbFYokeDepth
        cmbBYokeDepth = frmJumpsuits.cmbBYokeDepth

        cmbLength = frmJumpsuits.cmbLength
        cmbHipDepth = frmJumpsuits.cmbHipDepth
        cmbHipShape = frmJumpsuits.cmbHipShape
        cmbKneeDepth = frmJumpsuits.cmbKneeDepth
        cmbFlare = frmJumpsuits.cmbFlare
        cmbFlareDepth = frmJumpsuits.cmbFlareDepth
        cmbKneeWidth = frmJumpsuits.cmbKneeWidth
        cmbHemCir = frmJumpsuits.cmbHemCir
        cmbGodetHeight = frmJumpsuits.cmbGodetHeight
        cmbGodetWidth = frmJumpsuits.cmbGodetWidth
        ' Only this loader sets chkSfBoxPleat.
        chkSfBoxPleat = frmJumpsuits.chkSfBoxPleat

        cmbUPocketWidth = frmJumpsuits.cmbUPocketWidth
        cmbUPocketHeight = frmJumpsuits.cmbUPocketHeight
        cmbLPocketWidth = frmJumpsuits.cmbLPocketWidth
        cmbLPocketHeight = frmJumpsuits.cmbLPocketHeight
        cmbPktOpen = frmJumpsuits.cmbPktOpen
        cmbPktDepth = frmJumpsuits.cmbPktDepth
        cmbPktBag = frmJumpsuits.cmbPktBag
        cmbSleeveHemCir = frmJumpsuits.cmbSleeveHem
        cmbSleeveCuffWidth = frmJumpsuits.cmbSleeveCuffWidth
        cmbSleeveCapHeight = frmJumpsuits.cmbSleeveCap
        cmbSleeveLength = frmJumpsuits.cmbSleeveLength
        cmbSleeveElbowCir = frmJumpsuits.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmJumpsuits.cmbSleeveElbowDepth
        cmbCollar = frmJumpsuits.cmbCollar

        ' The crotch extension combos are set here as well as by the pants, activewear, defaults
        ' and infants loaders.
        cmbFCrotchExt = frmJumpsuits.cmbFCrotchExt
        cmbBCrotchExt = frmJumpsuits.cmbBCrotchExt
        cmbBlousing = frmJumpsuits.cmbBlousing
        cmbRaiseWaist = frmJumpsuits.cmbRaiseWaist

        cmbChestEase = frmJumpsuits.cmbChestEase
        cmbWaistEase = frmJumpsuits.cmbWaistEase
        cmbHipEase = frmJumpsuits.cmbHipEase
        cmbCrotchEase = frmJumpsuits.cmbCrotchEase

        cmbSeams = frmJumpsuits.cmbSeams
        cmbCollarBandWidth = frmJumpsuits.cmbCollarBandWidth

        seBNeckUpDown = frmJumpsuits.seBNeckUpDown
        seBNeckLeftRight = frmJumpsuits.seBNeckLeftRight

        seFNeckUpDown = frmJumpsuits.seFNeckUpDown
        seFNeckLeftRight = frmJumpsuits.seFNeckLeftRight

        btnFNeckReset = frmJumpsuits.btnFNeckReset
        btnBNeckReset = frmJumpsuits.btnBNeckReset

        seBArmUpDown = frmJumpsuits.seBArmUpDown
        seBArmLeftRight = frmJumpsuits.seBArmLeftRight

        seFArmUpDown = frmJumpsuits.seFArmUpDown
        seFArmLeftRight = frmJumpsuits.seFArmLeftRight

        btnFArmReset = frmJumpsuits.btnFArmReset
        btnBArmReset = frmJumpsuits.btnBArmReset

    End Sub
    ''' <summary>
    ''' Binds the pants form: browsers, five drawing controls, all six group boxes, the pant spin
    ''' edits and reset buttons, and the pant, pocket, hem and ease combos. It does not touch the
    ''' neck or arm spin edits.
    ''' </summary>
    Sub LoadPantsControlArrays()

        webSummary = frmPants.webSummary
        webDefaults = frmPants.webDefaults
        CAD1 = frmPants.CAD1
        CAD2 = frmPants.CAD2
        CAD3 = frmPants.CAD3
        CADUPocket = frmPants.CADUPocket
        CADLPocket = frmPants.CADLPocket

        tvStyleOptions = frmPants.tvStyleOptions

        btnFPantReset = frmPants.btnFPantReset
        btnBPantReset = frmPants.btnBPantReset
        seFPantLeftRight = frmPants.seFPantLeftRight
        seBPantLeftRight = frmPants.seBPantLeftRight
        seFPantUpDown = frmPants.seFPantUpDown
        seBPantUpDown = frmPants.seBPantUpDown
        ' Only this loader binds grpHemSettings, grpCrotchShape and grpYoke.
        grpHemSettings = frmPants.grpHemSettings
        grpDarts = frmPants.grpDarts
        grpStretch = frmPants.grpStretch
        grpPockets = frmPants.grpPockets
        grpCrotchShape = frmPants.grpCrotchShape
        grpYoke = frmPants.grpYoke
        picStyleFront = frmPants.picStylePicFront
        picStyleBack = frmPants.picStylePicBack
        cmbStretch = frmPants.cmbStretch
        cmbFLDartLength = frmPants.cmbFLDartLength
        cmbBLDartLength = frmPants.cmbBLDartLength
        ' cmbFYokeDepth here takes frmPants.cmbYokeDepth, the same control that cmbYokeDepth
        ' receives below. Both fields therefore name one combo.
        cmbFYokeDepth = frmPants.cmbYokeDepth
        cmbLength = frmPants.cmbLength
        cmbHipDepth = frmPants.cmbHipDepth
        cmbHipShape = frmPants.cmbHipShape

        cmbLPocketWidth = frmPants.cmbLPocketWidth
        cmbLPocketHeight = frmPants.cmbLPocketHeight
        cmbUPocketWidth = frmPants.cmbUPocketWidth
        cmbUPocketHeight = frmPants.cmbUPocketHeight
        cmbPktDepth = frmPants.cmbPktDepth
        cmbPktOpen = frmPants.cmbPktOpen
        cmbPktBag = frmPants.cmbPktBag

        cmbFlare = frmPants.cmbFlare
        cmbCuffWidth = frmPants.cmbCuffWidth
        cmbRuffleWidth = frmPants.cmbRuffleWidth
        cmbGodetHeight = frmPants.cmbGodetHeight
        cmbGodetWidth = frmPants.cmbGodetWidth
        cmbRuffleGathers = frmPants.cmbRuffleGathers
        cmbPointDepth = frmPants.cmbPointDepth
        cmbFDartPosition = frmPants.cmbFDartPosition
        cmbBDartPosition = frmPants.cmbBDartPosition
        cmbSsMove = frmPants.cmbSsMove
        cmbCfDrop = frmPants.cmbCfDrop
        cmbCbDrop = frmPants.cmbCbDrop
        cmbSsDrop = frmPants.cmbSsDrop
        cmbFCrotchExt = frmPants.cmbFCrotchExt
        cmbBCrotchExt = frmPants.cmbBCrotchExt
        cmbLowWaist = frmPants.cmbLowWaist
        cmbWaistband = frmPants.cmbWaistband
        cmbHemCir = frmPants.cmbHemCir
        cmbKneeWidth = frmPants.cmbKneeWidth
        cmbKneeDepth = frmPants.cmbKneeDepth
        cmbPleatWidth = frmPants.cmbPleatWidth
        cmbYokeDepth = frmPants.cmbYokeDepth
        cmbPanelWidth = frmPants.cmbPanelWidth
        ' cmbPantFlare takes frmPants.cmbFlare, the same control as cmbFlare above.
        cmbPantFlare = frmPants.cmbFlare
        cmbChestEase = frmPants.cmbChestEase
        cmbWaistEase = frmPants.cmbWaistEase
        cmbHipEase = frmPants.cmbHipEase
        cmbCrotchEase = frmPants.cmbCrotchEase

        cmbSeams = frmPants.cmbSeams

        ' chkWildCut is also bound by the defaults loader, so whichever loader ran last decides
        ' which form's check box it reads.
        chkWildCut = frmPants.chkWildCut

        seBPantUpDown = frmPants.seBPantUpDown
        seBPantLeftRight = frmPants.seBPantLeftRight

        seFPantUpDown = frmPants.seFPantUpDown
        seFPantLeftRight = frmPants.seFPantLeftRight

    End Sub
    ''' <summary>
    ''' Binds the skirt form: browsers, five drawing controls, three group boxes, and the skirt,
    ''' pleat, yoke, godet, ruffle, hem and ease combos.
    ''' </summary>
    Sub LoadSkirtControlArrays()

        webSummary = frmSkirts.webSummary
        webDefaults = frmSkirts.webDefaults
        CAD1 = frmSkirts.CAD1
        CAD2 = frmSkirts.CAD2
        CAD3 = frmSkirts.CAD3
        CADUPocket = frmSkirts.CADUPocket
        CADLPocket = frmSkirts.CADLPocket

        tvStyleOptions = frmSkirts.tvStyleOptions

        grpDarts = frmSkirts.grpDarts
        grpStretch = frmSkirts.grpStretch
        grpPockets = frmSkirts.grpPockets
        picStyleFront = frmSkirts.picStylePicFront
        picStyleBack = frmSkirts.picStylePicBack
        cmbStretch = frmSkirts.cmbStretch
        cmbButton = frmSkirts.cmbButton

        ' cmbLYokeDepth, cmbYokeDepth and cmbSkirtYokeDepth are all set to frmSkirts.cmbYokeDepth.
        ' After this call the three fields name one control.
        cmbLYokeDepth = frmSkirts.cmbYokeDepth
        cmbFLDartLength = frmSkirts.cmbFLDartLength
        cmbBLDartLength = frmSkirts.cmbBLDartLength

        cmbLength = frmSkirts.cmbLength
        cmbHipDepth = frmSkirts.cmbHipDepth

        cmbLPocketWidth = frmSkirts.cmbLPocketWidth
        cmbLPocketHeight = frmSkirts.cmbLPocketHeight
        cmbUPocketWidth = frmSkirts.cmbUPocketWidth
        cmbUPocketHeight = frmSkirts.cmbUPocketHeight
        cmbPktDepth = frmSkirts.cmbPktDepth
        cmbPktOpen = frmSkirts.cmbPktOpen
        cmbPktBag = frmSkirts.cmbPktBag

        cmbCfExtension = frmSkirts.cmbCfExtension
        cmbCbExtension = frmSkirts.cmbCbExtension

        cmbLowWaist = frmSkirts.cmbLowWaist

        cmbFlare = frmSkirts.cmbFlare
        cmbFlareDepth = frmSkirts.cmbFlareDepth
        cmbGodetHeight = frmSkirts.cmbGodetHeight
        cmbGodetWidth = frmSkirts.cmbGodetWidth
        cmbRuffleWidth = frmSkirts.cmbRuffleWidth
        cmbRuffleGathers = frmSkirts.cmbRuffleGathers

        ' Only this loader binds the front and back hem depth combos, and only it binds
        ' cmbNumPleats.
        cmbFHemDepth = frmSkirts.cmbFHemDepth
        cmbBHemDepth = frmSkirts.cmbBHemDepth

        cmbPleatWidth = frmSkirts.cmbPleatWidth
        cmbNumPleats = frmSkirts.cmbNumPleats
        cmbPleatWidth = frmSkirts.cmbPleatWidth
        cmbYokeDepth = frmSkirts.cmbYokeDepth
        cmbSkirtGathers = frmSkirts.cmbSkirtGathers
        cmbSkirtYokeDepth = frmSkirts.cmbYokeDepth
        cmbWaistband = frmSkirts.cmbWaistband
        cmbPanelWidth = frmSkirts.cmbPanelWidth

        cmbFDartPosition = frmSkirts.cmbFDartPosition
        cmbBDartPosition = frmSkirts.cmbBDartPosition
        cmbSsMove = frmSkirts.cmbSsMove
        cmbCfDrop = frmSkirts.cmbCfDrop
        cmbCbDrop = frmSkirts.cmbCbDrop
        cmbSsDrop = frmSkirts.cmbSsDrop
        ' Only this loader sets cmbKickPleat.
        cmbKickPleat = frmSkirts.cmbKickPleat

        cmbChestEase = frmSkirts.cmbChestEase
        cmbWaistEase = frmSkirts.cmbWaistEase
        cmbHipEase = frmSkirts.cmbHipEase

        cmbSeams = frmSkirts.cmbSeams

    End Sub
    ''' <summary>
    ''' Binds the activewear form: three main drawing controls plus sleeve and collar, and the body,
    ''' leg, sleeve, collar and ease combos. It also binds the sleeve cap buttons and the neck and
    ''' arm controls. It sets neither browser field nor the pocket drawing controls.
    ''' </summary>
    Sub LoadActivewearControlArrays()

        CAD1 = frmActivewear.CAD1
        CAD2 = frmActivewear.CAD2
        CAD3 = frmActivewear.CAD3
        CADSleeve = frmActivewear.CADSleeve
        CADCollar = frmActivewear.CADCollar

        tvStyleOptions = frmActivewear.tvStyleOptions

        picStyleFront = frmActivewear.picStylePicFront
        picStyleBack = frmActivewear.picStylePicBack
        cmbSeams = frmActivewear.cmbSeams
        cmbStretch = frmActivewear.cmbStretch
        cmbCrotchWidth = frmActivewear.cmbCrotchWidth
        chkCrotchPanel = frmActivewear.chkCrotchPanel
        cmbCfLength = frmActivewear.cmbCfLength
        cmbCfExtension = frmActivewear.cmbCfExtension
        cmbCbExtension = frmActivewear.cmbCbExtension
        cmbHemCir = frmActivewear.cmbHemCir
        cmbDartOverride = frmActivewear.cmbDartOverride
        cmbHipDepth = frmActivewear.cmbHipDepth
        cmbRaiseWaist = frmActivewear.cmbRaiseWaist
        cmbFLDartLength = frmActivewear.cmbFLDartLength
        cmbBLDartLength = frmActivewear.cmbBLDartLength
        cmbFUDartLength = frmActivewear.cmbFUDartLength
        cmbBUDartLength = frmActivewear.cmbBUDartLength

        cmbBTorsoDartPosition = frmActivewear.cmbBTorsoDartPos
        cmbFNeckDepth = frmActivewear.cmbFNeckDepth
        cmbBNeckDepth = frmActivewear.cmbBNeckDepth
        cmbNeckPoint = frmActivewear.cmbNeckPoint
        cmbNeckWidth = frmActivewear.cmbNeckWidth
        cmbSideArmPoint = frmActivewear.cmbSideArmPoint
        cmbSideWaistPoint = frmActivewear.cmbSideWaistPoint
        cmbSideHipPoint = frmActivewear.cmbSideHipPoint
        cmbShoulderLength = frmActivewear.cmbShoulderLength
        cmbShoulderPoint = frmActivewear.cmbShoulderPoint
        cmbShoulderHeight = frmActivewear.cmbShoulderHeight
        cmbArmhole = frmActivewear.cmbArmhole
        cmbLength = frmActivewear.cmbLength
        cmbFlare = frmActivewear.cmbFlare
        cmbInseamLength = frmActivewear.cmbInseamLength
        cmbKneeDepth = frmActivewear.cmbKneeDepth
        ' This form has its own cmbPantFlare control, unlike pants, where the field aliases
        ' cmbFlare.
        cmbPantFlare = frmActivewear.cmbPantFlare
        cmbKneeWidth = frmActivewear.cmbKneeWidth
        cmbLPocketWidth = frmActivewear.cmbLPocketWidth
        cmbLPocketHeight = frmActivewear.cmbLPocketHeight
        cmbUPocketWidth = frmActivewear.cmbUPocketWidth
        cmbUPocketHeight = frmActivewear.cmbUPocketHeight
        cmbPktDepth = frmActivewear.cmbPktDepth
        cmbPktOpen = frmActivewear.cmbPktOpen
        cmbPktBag = frmActivewear.cmbPktBag
        cmbSleeveHemCir = frmActivewear.cmbSleeveHem
        cmbSleeveCuffWidth = frmActivewear.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmActivewear.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmActivewear.cmbSleeveCap
        cmbSleeveLength = frmActivewear.cmbSleeveLength
        cmbSleeveHemWidth = frmActivewear.cmbSleeveHemWidth
        cmbSleeveGathers = frmActivewear.cmbSleeveGathers
        cmbSleeveFlare = frmActivewear.cmbSleeveFlare
        cmbSleeveElbowCir = frmActivewear.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmActivewear.cmbSleeveElbowDepth
        cmbSleevePleatWidth = frmActivewear.cmbSleevePleatWidth
        cmbCollar = frmActivewear.cmbCollar
        cmbCollarBandWidth = frmActivewear.cmbCollarBandWidth
        cmbGodetHeight = frmActivewear.cmbGodetHeight
        cmbGodetWidth = frmActivewear.cmbGodetWidth
        cmbRuffleWidth = frmActivewear.cmbRuffleWidth
        cmbRuffleGathers = frmActivewear.cmbRuffleGathers
        cmbPointDepth = frmActivewear.cmbPointDepth
        cmbCuffWidth = frmActivewear.cmbCuffWidth

        cmbChestEase = frmActivewear.cmbChestEase
        cmbWaistEase = frmActivewear.cmbWaistEase
        cmbHipEase = frmActivewear.cmbHipEase
        cmbCrotchEase = frmActivewear.cmbCrotchEase

        cmbSeams = frmActivewear.cmbSeams

        ' The cap buttons and lblCapEase come only from this form.
        cmdCapReset = frmActivewear.cmdCapReset
        cmdCapDown = frmActivewear.cmdCapDown
        cmdCapUp = frmActivewear.cmdCapUp
        lblCapEase = frmActivewear.lblCapEase

        cmbFCrotchExt = frmActivewear.cmbFCrotchExt
        cmbBCrotchExt = frmActivewear.cmbBCrotchExt

        seBNeckUpDown = frmActivewear.seBNeckUpDown
        seBNeckLeftRight = frmActivewear.seBNeckLeftRight

        seFNeckUpDown = frmActivewear.seFNeckUpDown
        seFNeckLeftRight = frmActivewear.seFNeckLeftRight

        btnFNeckReset = frmActivewear.btnFNeckReset
        btnBNeckReset = frmActivewear.btnBNeckReset

        seBArmUpDown = frmActivewear.seBArmUpDown
        seBArmLeftRight = frmActivewear.seBArmLeftRight

        seFArmUpDown = frmActivewear.seFArmUpDown
        seFArmLeftRight = frmActivewear.seFArmLeftRight

        btnFArmReset = frmActivewear.btnFArmReset
        btnBArmReset = frmActivewear.btnBArmReset

    End Sub
    ''' <summary>
    ''' Binds the swimwear form: browsers, five drawing controls, style pictures and tree, the
    ''' stretch, panty stretch, strap, crotch and neck combos, and the neck and arm spin edits with
    ''' their reset buttons.
    ''' </summary>
    Sub LoadSwimwearControlArrays()

        webSummary = frmSwimwear.webSummary
        webDefaults = frmSwimwear.webDefaults
        CAD1 = frmSwimwear.CAD1
        CAD2 = frmSwimwear.CAD2
        CAD3 = frmSwimwear.CAD3
        CADSleeve = frmSwimwear.CADSleeve
        CADCollar = frmSwimwear.CADCollar

        tvStyleOptions = frmSwimwear.tvStyleOptions

        picStyleFront = frmSwimwear.picStylePicFront
        picStyleBack = frmSwimwear.picStylePicBack
        cmbStretch = frmSwimwear.cmbStretch
        ' Only this loader sets cmbPantyStretch.
        cmbPantyStretch = frmSwimwear.cmbPantyStretch
        cmbSeams = frmSwimwear.cmbSeams
        cmbArmhole = frmSwimwear.cmbArmhole
        cmbLength = frmSwimwear.cmbLength
        cmbFlare = frmSwimwear.cmbFlare
        cmbCfLength = frmSwimwear.cmbCfLength
        cmbCfExtension = frmSwimwear.cmbCfExtension
        cmbCbExtension = frmSwimwear.cmbCbExtension

        cmbShoulderHeight = frmSwimwear.cmbShoulderHeight
        cmbShoulderLength = frmSwimwear.cmbShoulderLength
        cmbShoulderPoint = frmSwimwear.cmbShoulderPoint

        cmbRaiseWaist = frmSwimwear.cmbRaiseWaist
        cmbHipDepth = frmSwimwear.cmbHipDepth

        cmbCrotchWidth = frmSwimwear.cmbCrotchWidth
        cmbStrapWidth = frmSwimwear.cmbStrapWidth

        cmbFNeckDepth = frmSwimwear.cmbFNeckDepth
        cmbBNeckDepth = frmSwimwear.cmbBNeckDepth
        cmbNeckPoint = frmSwimwear.cmbNeckPoint
        cmbNeckWidth = frmSwimwear.cmbNeckWidth
        chkCrotchPanel = frmSwimwear.chkCrotchPanel

        seBNeckUpDown = frmSwimwear.seBNeckUpDown
        seBNeckLeftRight = frmSwimwear.seBNeckLeftRight

        seFNeckUpDown = frmSwimwear.seFNeckUpDown
        seFNeckLeftRight = frmSwimwear.seFNeckLeftRight

        btnFNeckReset = frmSwimwear.btnFNeckReset
        btnBNeckReset = frmSwimwear.btnBNeckReset

        seBArmUpDown = frmSwimwear.seBArmUpDown
        seBArmLeftRight = frmSwimwear.seBArmLeftRight

        seFArmUpDown = frmSwimwear.seFArmUpDown
        seFArmLeftRight = frmSwimwear.seFArmLeftRight

        btnFArmReset = frmSwimwear.btnFArmReset
        btnBArmReset = frmSwimwear.btnBArmReset

    End Sub
    ''' <summary>
    ''' Binds the defaults form. It sets no drawing, browser, tree or picture field, so those keep
    ''' the last garment form's controls while the fitting combos, arm and pant spin edits and bra
    ''' shape options move to frmDefaults.
    ''' </summary>
    Sub LoadDefaultsControlArrays()

        cmbTummyAdj = frmDefaults.cmbTummyAdj
        chkWildCut = frmDefaults.chkWildCut
        cmbCfLength = frmDefaults.cmbCfLength
        cmbDartOverride = frmDefaults.cmbDartOverride
        cmbHipDepth = frmDefaults.cmbHipDepth
        cmbFLDartLength = frmDefaults.cmbFLDartLength
        cmbBLDartLength = frmDefaults.cmbBLDartLength
        cmbFUDartLength = frmDefaults.cmbFUDartLength
        cmbBUDartLength = frmDefaults.cmbBUDartLength
        cmbBTorsoDartPosition = frmDefaults.cmbBTorsoDartPos
        cmbNeckPoint = frmDefaults.cmbNeckPoint
        cmbNeckWidth = frmDefaults.cmbNeckWidth
        cmbSideArmPoint = frmDefaults.cmbSideArmPoint
        cmbSideWaistPoint = frmDefaults.cmbSideWaistPoint
        cmbSideHipPoint = frmDefaults.cmbSideHipPoint
        cmbShoulderLength = frmDefaults.cmbShoulderLength
        cmbShoulderPoint = frmDefaults.cmbShoulderPoint
        cmbShoulderHeight = frmDefaults.cmbShoulderHeight
        cmbArmhole = frmDefaults.cmbArmhole
        cmbKneeDepth = frmDefaults.cmbKneeDepth
        cmbPantKneeDepth = frmDefaults.cmbPantKneeDepth
        cmbLowWaist = frmDefaults.cmbLowWaist
        cmbBustDepth = frmDefaults.cmbBustDepth
        cmbBustPt = frmDefaults.cmbBustPt
        cmbFDartPosition = frmDefaults.cmbFDartPosition
        cmbBDartPosition = frmDefaults.cmbBDartPosition
        cmbFCrotchExt = frmDefaults.cmbFCrotchExt
        cmbBCrotchExt = frmDefaults.cmbBCrotchExt
        cmbSsMove = frmDefaults.cmbSsMove
        cmbCfDrop = frmDefaults.cmbCfDrop
        cmbCbDrop = frmDefaults.cmbCbDrop
        cmbSsDrop = frmDefaults.cmbSsDrop

        ' Arm and pant spin edits are bound, but neither neck spin edits nor any reset buttons.
        seBArmUpDown = frmDefaults.seBArmUpDown
        seBArmLeftRight = frmDefaults.seBArmLeftRight

        seFArmUpDown = frmDefaults.seFArmUpDown
        seFArmLeftRight = frmDefaults.seFArmLeftRight

        seBPantUpDown = frmDefaults.seBPantUpDown
        seBPantLeftRight = frmDefaults.seBPantLeftRight

        seFPantUpDown = frmDefaults.seFPantUpDown
        seFPantLeftRight = frmDefaults.seFPantLeftRight

        ' Five options fill slots 0 to 4 of the six-slot array.
        BraCupShapeBtns(0) = frmDefaults.optBraShape0
        BraCupShapeBtns(1) = frmDefaults.optBraShape1
        BraCupShapeBtns(2) = frmDefaults.optBraShape2
        BraCupShapeBtns(3) = frmDefaults.optBraShape3
        BraCupShapeBtns(4) = frmDefaults.optBraShape4

        ' These bra and bust combos have no binding in any other loader.
        cmbBraBustDepth = frmDefaults.cmbBraBustDepth
        cmbBraBustCir = frmDefaults.cmbBraBustCir
        cmbBraBustPt = frmDefaults.cmbBraBustPt
        cmbBustCurve = frmDefaults.cmbBustCurve
        cmbBustMound = frmDefaults.cmbBustMound
        cmbBustRadius = frmDefaults.cmbBustRadius

    End Sub
    ''' <summary>
    ''' Binds the infants form: browsers, seven drawing controls, style pictures and tree, and the
    ''' neck, shoulder, sleeve, collar, crotch, foot length and ease combos. It also binds the neck
    ''' and arm spin edits with their reset buttons.
    ''' </summary>
    Sub LoadInfantsControlArrays()

        webSummary = frmInfants.webSummary
        webDefaults = frmInfants.webDefaults
        CAD1 = frmInfants.CAD1
        CAD2 = frmInfants.CAD2
        CAD3 = frmInfants.CAD3
        CADSleeve = frmInfants.CADSleeve
        CADCollar = frmInfants.CADCollar
        CADUPocket = frmInfants.CADUPocket
        CADLPocket = frmInfants.CADLPocket

        picStyleFront = frmInfants.picStylePicFront
        picStyleBack = frmInfants.picStylePicBack

        tvStyleOptions = frmInfants.tvStyleOptions

        cmbStretch = frmInfants.cmbStretch

        chkLapShoulder = frmInfants.chkLapShoulder
        cmbFNeckDepth = frmInfants.cmbFNeckDepth
        cmbBNeckDepth = frmInfants.cmbBNeckDepth
        cmbNeckPoint = frmInfants.cmbNeckPoint
        cmbNeckWidth = frmInfants.cmbNeckWidth
        cmbButton = frmInfants.cmbButton

        ' Only this loader sets cmbElastic.
        cmbElastic = frmInfants.cmbElastic

        cmbCrotchWidth = frmInfants.cmbCrotchWidth
        cmbSkirtGathers = frmInfants.cmbSkirtGathers
        cmbShoulderHeight = frmInfants.cmbShoulderHeight
        cmbShoulderPoint = frmInfants.cmbShoulderPoint
        cmbShoulderLength = frmInfants.cmbShoulderLength
        cmbArmhole = frmInfants.cmbArmhole
        cmbLength = frmInfants.cmbLength
        cmbPantLength = frmInfants.cmbPantLength

        cmbUPocketWidth = frmInfants.cmbUPocketWidth
        cmbUPocketHeight = frmInfants.cmbUPocketHeight
        cmbLPocketWidth = frmInfants.cmbLPocketWidth
        cmbLPocketHeight = frmInfants.cmbLPocketHeight
        cmbPktDepth = frmInfants.cmbPktDepth
        cmbPktOpen = frmInfants.cmbPktOpen
        cmbPktBag = frmInfants.cmbPktBag
        cmbSleeveHemCir = frmInfants.cmbSleeveHem
        cmbSleeveCuffWidth = frmInfants.cmbSleeveCuffWidth
        cmbSleeveCapHeight = frmInfants.cmbSleeveCap
        cmbSleeveLength = frmInfants.cmbSleeveLength

        cmbSleeveElbowCir = frmInfants.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmInfants.cmbSleeveElbowDepth
        cmbCollar = frmInfants.cmbCollar

        cmbCollarBandWidth = frmInfants.cmbCollarBandWidth
        cmbFCrotchExt = frmInfants.cmbFCrotchExt
        cmbBCrotchExt = frmInfants.cmbBCrotchExt

        cmbRuffleWidth = frmInfants.cmbRuffleWidth
        cmbRuffleGathers = frmInfants.cmbRuffleGathers
        ' Only chest and crotch ease are bound here. Waist and hip ease remain on the previous
        ' form.
        cmbChestEase = frmInfants.cmbChestEase
        cmbCrotchEase = frmInfants.cmbCrotchEase

        cmbSeams = frmInfants.cmbSeams
        cmbFootLength = frmInfants.cmbFootLength

        seBNeckUpDown = frmInfants.seBNeckUpDown
        seBNeckLeftRight = frmInfants.seBNeckLeftRight

        seFNeckUpDown = frmInfants.seFNeckUpDown
        seFNeckLeftRight = frmInfants.seFNeckLeftRight

        btnFNeckReset = frmInfants.btnFNeckReset
        btnBNeckReset = frmInfants.btnBNeckReset

        seBArmUpDown = frmInfants.seBArmUpDown
        seBArmLeftRight = frmInfants.seBArmLeftRight

        seFArmUpDown = frmInfants.seFArmUpDown
        seFArmLeftRight = frmInfants.seFArmLeftRight

        btnFArmReset = frmInfants.btnFArmReset
        btnBArmReset = frmInfants.btnBArmReset
        btnFPantReset = frmPants.btnFPantReset
        btnBPantReset = frmPants.btnBPantReset
        seFPantLeftRight = frmPants.seFPantLeftRight
        seBPantLeftRight = frmPants.seBPantLeftRight
        seFPantUpDown = frmPants.seFPantUpDown
        seBPantUpDown = frmPants.seBPantUpDown

    End Sub
    ''' <summary>
    ''' Binds the save form's CADAll, CAD2, CAD3 and editor. CAD1 and the print pair keep their
    ''' previous controls.
    ''' </summary>
    Sub LoadSaveArrays()

        CADAll = frmSave.CADAll
        CAD2 = frmSave.CAD2
        CAD3 = frmSave.CAD3
        rtfEdit = frmSave.rtfEdit

    End Sub
    ''' <summary>
    ''' Binds the print form's drawing controls, editor and print pair. CAD1 takes frmPrint.CADAll,
    ''' while CADAll itself is left unchanged.
    ''' </summary>
    Sub LoadPrintArrays()

        CAD1 = frmPrint.CADAll
        CAD2 = frmPrint.CAD2
        CAD3 = frmPrint.CAD3
        rtfEdit = frmPrint.rtfEdit

        ctrlPrintLink = frmPrint.PrintableComponentLink1
        ctrlPrintSys = frmPrint.PrintingSystem1

    End Sub

End Module
