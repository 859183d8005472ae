' Reads this machine's hardware details from a local Jet database. ObtenerDisco_Procesador opens
' BD.mdb through OLE DB and queries it through ConexionBD. It returns the disk and processor of the
' Equipos row with the highest Codigo through its ByRef parameters.
Imports System.Data.OleDb
Imports System.Data
Imports System
Imports Utilidades
Imports ConfRegional
Imports System.Drawing.Printing
Imports PanelTactil

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ' Disco y procesador
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are reset first, so an empty Equipos table leaves them as empty strings
        ' instead of the caller's earlier values.
        disco = "" : procesador = ""
        ' The path comes from the executable's folder, so BD.mdb must sit in a Recursos subfolder
        ' beside it.
        Dim cadena As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Recursos\BD.mdb;"
        Dim conn As OleDbConnection = New OleDbConnection(cadena)
        conn.Open()
        Try
            Dim con As New ConexionBD(conn)
            ' Sorting Codigo descending puts the highest-numbered row first, and only that row is
            ' read.
            Dim tr As DataTableReader = con.ConsultaBD_DataTableReader("SELECT DiscoDuro,Procesador FROM Equipos ORDER BY Codigo DESC")
            If tr.Read = True Then
                disco = tr("DiscoDuro")
                procesador = tr("Procesador")
            End If
        Finally
            ' Both values are already held in the output strings before the connection is closed.
            conn.Close()
        End Try
    End Sub

End Class ' frm_Principal
