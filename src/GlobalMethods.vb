' Starts Microsoft Office applications through COM and shapes forms with rounded corners. Each
' IntStartPart function creates its own Office application, makes it visible, and keeps it in a
' shared variable. It then returns the file rows that GetSDFData holds for the given part ID.
' Callers then use that application object to open those files. drowArcsForm clips a form to a
' rounded-rectangle region.
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Drawing.Font
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms

Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Docking
Imports System.Data.SqlServerCe
Imports FenlaNia.Extensions

Imports Ionic.Utils.Zip
Imports Ionic.Zip
Imports AgcaFile2

Module  GlobalMethods

    Public Function IntStartPartAccess(ByVal intPartID As Integer) As DataTable
        ' CreateObject starts a new Access instance on every call, and the assignment overwrites
        ' whatever objAccessApplication held before; the other three functions follow the same
        ' pattern.
        objAccessApplication = CreateObject("Access.Application")
        objAccessApplication.Visible = Microsoft.Office.Core.MsoTriState.msoTrue

        Dim oData As New GetSDFData
        Dim clsDataTable As DataTable
        clsDataTable = oData.GetPartFilesByPartID(intPartID)

        Return clsDataTable
    End Function
    
    Public Function IntStartPartExcel(ByVal intPartID As Integer) As DataTable
        objExcelApplication = CreateObject("Excel.Application")
        objExcelApplication.Visible = Microsoft.Office.Core.MsoTriState.msoTrue

        Dim oData As New GetSDFData
        Dim clsDataTable As DataTable
        clsDataTable = oData.GetPartFilesByPartID(intPartID)
        Return clsDataTable
    End Function
    Public Function IntStartPartPowerPoint(ByVal intPartID As Integer) As DataTable
        objPowerApplication = CreateObject("PowerPoint.Application")
        objPowerApplication.Visible = Microsoft.Office.Core.MsoTriState.msoTrue

        Dim oData As New GetSDFData
        Dim clsDataTable As DataTable
        clsDataTable = oData.GetPartFilesByPartID(intPartID)
        Return clsDataTable
    End Function
    Public Function IntStartPartWinword(ByVal intPartID As Integer) As DataTable
        objWordApplication = CreateObject("Word.Application")
        objWordApplication.Visible = True

        Dim oData As New GetSDFData
        Dim clsDataTable As DataTable
        clsDataTable = oData.GetPartFilesByPartID(intPartID)
        Return clsDataTable
    End Function

    ''' <summary>
    ''' The form's Width and Height are read only once, so calling this before a resize leaves the
    ''' old outline in place.
    ''' </summary>
    Sub drowArcsForm(ByVal frm As Form)
       
        Dim bounds As New GraphicsPath

        bounds.StartFigure()
        ' Each corner is a 25x25 arc, which gives a radius of 12.5 pixels. On a 300x200 form the
        ' right-hand arcs start at x=275 and the bottom ones at y=175. CloseFigure joins the arcs
        ' with straight edges.
        bounds.AddArc(New Rectangle(0, 0, 25, 25), 180, 90)
        bounds.AddArc(New Rectangle(frm.Width - 25, 0, 25, 25), -90, 90)
        bounds.AddArc(New Rectangle(frm.Width - 25, frm.Height - 25, 25, 25), 0, 90)
        bounds.AddArc(New Rectangle(0, frm.Height - 25, 25, 25), 90, 90)
        bounds.CloseFigure()

        frm.Region = New Region(bounds)
        bounds.Dispose()
    End Sub
End Module
