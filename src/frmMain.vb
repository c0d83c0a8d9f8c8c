' Declares part of the main window class, built on the shared base form, as fields only:
' references to a map control and a map window, the child form currently shown, flags for closing,
' resizing and a running notification-count update, an untyped batch updater menu item, a tool
' display controller and a report session.
Imports System.Net.Sockets
Imports System.Security.Permissions
Imports System.Timers
Imports DevExpress.Data.Filtering
Imports DevExpress.Data.Helpers
Imports DevExpress.Docs
Imports DevExpress.Utils.Taskbar
Imports DevExpress.Utils.Win
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports EWSoftware.PDI.Data
Imports Belnorex.Communication
Imports Belnorex.Core
Imports Belnorex.Core.Clients
Imports Belnorex.Core.Extensions
Imports Belnorex.Core.Setting
Imports Belnorex.Data
Imports Belnorex.Data.Garages
Imports Belnorex.Data.Jobs
Imports Belnorex.Data.Sales
Imports Belnorex.Data.Users
Imports Belnorex.Data.Utils
Imports Belnorex.Data.Vehicles
Imports Belnorex.Licensing
Imports Belnorex.Mapping
Imports Belnorex.Resources
Imports Belnorex.Pritetro
Imports Belnorex.xUi

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits Belnorex.xUi.BaseForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private fMap As BelnorexMapControl
    Private fMapForm As frmMap
    ''' <summary>
    ''' Public, so code outside the class can read or replace it; it holds Nothing until assigned.
    ''' </summary>
    Public CurrentForm As Form
    Public IsClosing As Boolean
    Private fResizing As Boolean
    ''' <summary>
    ''' Declared as Object, so any member used on it is resolved by late binding at run time rather
    ''' than checked when compiled.
    ''' </summary>
    Private mnuBatchUpdater As Object
    ''' <summary>
    ''' Starts False like the other Boolean flags here.
    ''' </summary>
    Private UpdateNotificationCountRunning As Boolean

    Private ToolDisplayController As ToolDisplayController
    Private fReportSession As BelnorexSession

End Class
