' Writes 0 to ATIVA_EM_TS when the total count of case-insensitive "TESTE" matches across
' LISTAR_SERV_CLONER items equals the item count, and 1 otherwise.
Option Explicit On
Imports System
Imports Oanda
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Web
Imports System.Math
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileSystem
Imports Microsoft.VisualBasic
Imports System.IO.Directory
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Threading.Thread


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub VERIF_TESTE()

        ' Any runtime error jumps to label 10, which writes 1.
        On Error GoTo 10

        Dim W As Long
        Dim Y As Long
        Dim G As Long
        Dim DATA_ As String

        G = 0

        For W = 0 To LISTAR_SERV_CLONER.Items.Count - 1


            DATA_ = ""

            DATA_ = LISTAR_SERV_CLONER.Items(W)

            For Y = 1 To Len(DATA_) - 2

                ' An item holding "TESTE" twice adds 2 to G.
                If UCase$(Mid$(DATA_, Y, 5)) = "TESTE" Then G = G + 1

            Next Y

        Next W

        ' Example: three items with one "teste" each give G = 3, so 0; an empty list also gives 0.
        If G = LISTAR_SERV_CLONER.Items.Count Then ATIVA_EM_TS.Text = 0 Else ATIVA_EM_TS.Text = 1

        GoTo 20
10:
        ATIVA_EM_TS.Text = 1

        Exit Sub
20:

    End Sub

End Class
