' Declares part of a DevExpress form: its dispose logic, WithEvents fields for editors, labels,
' grid columns and repository items, and three private fields holding per-form state. Dispose
' releases the designer's component container before the base form's own cleanup.
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Diagnostics.Eventing
Imports Newtonsoft.Json
Imports OnlineTischReservierung.API
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports System.Net.Http
Imports OnlineTischreservierunglib
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraSplashScreen
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Config
    Inherits DevExpress.XtraEditors.XtraForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check frees the container only on an explicit Dispose call (disposing True) and
        ' skips it during finalization, when managed objects must not be touched; components is
        ' Nothing if no non-visual component was ever added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs after the container is released, so the form's handle and child
        ' controls are torn down last, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets methods of the class bind to their events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents RepositoryItemTimeEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ceMitAdresse As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents hlcPasswortVergessen As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents teFirma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents teBis As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents teVon As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents teGenAnzahlGen As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teGenAnzahlPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teGenBez As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' None of these three fields is assigned in this part of the class, so each starts as Nothing.
    ''' </summary>
    Private _token As String
    Private _wrapper As HttpWrapper
    ''' <summary>
    ''' Kept in a field so an overlay opened in one method can be closed from another.
    ''' </summary>
    Private _handle As IOverlaySplashScreenHandle

End Class
