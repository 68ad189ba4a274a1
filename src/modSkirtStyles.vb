' Declares private module-level state and holds no logic: Point2d positions, Double measurements,
' a layer number and a layer color. Because these are module fields, each value persists between
' calls until overwritten, so any routine reading one depends on an earlier routine having
' assigned it.
Imports System.Drawing
Imports PLUSManaged
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports cyneRia.modStructures
Imports cyneRia.modSetups

Partial Module modSkirtStyles
    ''' <summary>
    ''' Each Point2d field starts as Nothing, so reading one before assignment yields that default
    ''' rather than a computed position.
    ''' </summary>
    Private FCenterHem As Point2d = Nothing
    Private FPanelHem As Point2d = Nothing
    Private BCenterHem As Point2d = Nothing
    Private BPanelHem As Point2d = Nothing
    Private CfHem As Point2d = Nothing
    Private CbHem As Point2d = Nothing
    ''' <summary>
    ''' Double fields without initializers take the language default of zero until assigned.
    ''' </summary>
    Private HemAllowance As Double
    Private dDartWidth As Double
    Private FInsetLength As Double
    Private BInsetLength As Double
    Private dPanelHeight As Double
    Private FCwd As Double
    Private BCwd As Double
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private dAngle As Double
    Private dpP0 As Point2d = Nothing
    Private dpP1 As Point2d = Nothing
    Private dpP2 As Point2d = Nothing
    Private BSideWaist As Point2d = Nothing
    Private FSideHip As Point2d = Nothing
    Private BSideHip As Point2d = Nothing
    Private BDartPt1 As Point2d = Nothing
    Private CfWaistPt As Point2d = Nothing
    Private CbWaistPt As Point2d = Nothing
    Private DartPoint As Point2d = Nothing
    Private FMidHip As Point2d = Nothing
    Private BMidHip As Point2d = Nothing
    Private FSideHem As Point2d = Nothing
    Private BDart As Double
    Private BSideHem As Point2d = Nothing
    Private FSideWaist As Point2d = Nothing
    Private LDart1 As Point2d = Nothing
    Private DartPt1 As Point2d = Nothing
    Private RDart1 As Point2d = Nothing
    Private RDart2 As Point2d = Nothing
    Private LDart2 As Point2d = Nothing
    Private DartPt2 As Point2d = Nothing
    Private FDart As Double
    Private SDart As Double
    Private LegLength As Double
    Private FExtension As Double
    Private BExtension As Double
    Private Casing As Double
    Private P0 As Point2d = Nothing
    Private P1 As Point2d = Nothing
    Private P2 As Point2d = Nothing
    Private P3 As Point2d = Nothing
    Private P4 As Point2d = Nothing
    ''' <summary>
    ''' Starts at -1 rather than zero, so the unassigned state stays distinguishable from layer
    ''' zero.
    ''' </summary>
    Private iLayerNum As Integer = -1
    ''' <summary>
    ''' With no initializer this holds the empty Color value until assigned.
    ''' </summary>
    Private colLayerColor As Drawing.Color

End Module
