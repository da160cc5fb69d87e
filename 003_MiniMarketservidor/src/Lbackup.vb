' Writes three SQL dump files, one each for Marketdb, mback and the web database, into a backup
' folder and reports whether all three succeeded. The folder comes first from Loginp.pathfot, then
' from row ID 1 of the Ruta table read through Funciones.Descifrar, and last from a folder dialog
' whose choice is saved back through Funciones.Cifrar. A path found in the table or picked in the
' dialog is cached in Loginp.pathfot, so later calls skip the database and the dialog. The exports
' run independently: a failure shows a message box and the next export still runs.
Imports System
Imports System.IO
Imports System.Windows.Forms

Public Class Lbackup
    Inherits Conect

    Public Function GenerarBackups() As Boolean
        Dim mb As Boolean = False
        Dim qb As Boolean = False
        Dim wb As Boolean = False
        Dim pathDestino As String = ""

        ' Verificar si hay una ruta configurada en Loginp
        If Not String.IsNullOrEmpty(Loginp.pathfot) AndAlso Directory.Exists(Loginp.pathfot) Then
            pathDestino = Loginp.pathfot
        End If

        ' Si no hay ruta configurada o no es válida, intentar obtenerla de la base de datos
        If String.IsNullOrEmpty(pathDestino) Then
            Try
                Dim c As New Conect
                If c.Conectam Then
                    Try
                        Dim sq As String = "SELECT [foto] FROM [Ruta] WHERE ID = 1"
                        Using cmd As New Data.OleDb.OleDbCommand(sq, connm)
                            Dim result = cmd.ExecuteScalar()
                            ' If Conectam fails, the row is missing, the column is NULL or the
                            ' decoded folder is gone, pathDestino stays empty and the dialog comes
                            ' next.
                            If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                                Dim rutaDescifrada = Funciones.Descifrar(result.ToString())
                                If Not String.IsNullOrEmpty(rutaDescifrada) AndAlso Directory.Exists(rutaDescifrada) Then
                                    pathDestino = rutaDescifrada
                                    Loginp.pathfot = rutaDescifrada
                                End If
                            End If
                        End Using
                    Finally
                        ' Finally closes the connection even when the query throws; the outer
                        ' Catch then swallows the error.
                        c.Dconm()
                    End Try
                End If
            Catch ex As Exception
                ' Ignorar errores al leer de BD, intentar con ruta por defecto
            End Try
        End If

        ' Si aún no hay ruta, pedir al usuario la primera vez
        If String.IsNullOrEmpty(pathDestino) Then
            ' C:\Backup_Sistemas on Windows; elsewhere a drive letter is no path, so a folder in the home.
            Dim pathDefault As String = If(Path.DirectorySeparatorChar = "\"c, "C:\Backup_Sistemas", Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Backup_Sistemas"))
            Try
                ' A failure to create the default folder is ignored so the dialog can still be
                ' shown.
                Directory.CreateDirectory(pathDefault)
            Catch
            End Try

            Using fbd As New FolderBrowserDialog()
                fbd.Description = "Seleccione la carpeta donde desea guardar los backups de este cierre"
                fbd.ShowNewFolderButton = True
                fbd.SelectedPath = pathDefault
                If fbd.ShowDialog() = DialogResult.OK Then
                    pathDestino = fbd.SelectedPath
                    ' Guardar la ruta en la base de datos
                    Try
                        Dim c As New Conect
                        If c.Conectam Then
                            ' Written through Funciones.Cifrar to match the Funciones.Descifrar
                            ' read above.
                            Dim savedPath As String = Funciones.Cifrar(pathDestino)
                            Dim sq As String = "UPDATE [Ruta] SET [foto] = ? WHERE ID = 1"
                            Using cmd As New Data.OleDb.OleDbCommand(sq, connm)
                                cmd.Parameters.AddWithValue("?", savedPath)
                                cmd.ExecuteNonQuery()
                            End Using
                            c.Dconm()
                            Loginp.pathfot = pathDestino
                        End If
                    Catch ex As Exception
                        ' A failed save is only reported; pathDestino is already set, so this run
                        ' still backs up to the chosen folder.
                        MsgBox("Error al guardar la ruta del backup en la configuración: " & ex.Message, vbCritical + vbOKOnly)
                    End Try
                Else
                    ' Cancelling the dialog ends the whole backup with False before any export
                    ' runs.
                    Return False
                End If
            End Using
        End If

        ' One timestamp is shared by all three files of a run, and the yyyyMMdd_HHmmss form sorts
        ' names by time; two runs in the same second produce the same names.
        Dim t As String = DateTime.Now.ToString("yyyyMMdd_HHmmss")

        ' ---------- BACKUP MARKETDB ----------
        Dim dbackupx As New Dbackup
        Try
            If dbackupx.Conectax Then
                Dim fileMarket As String = Path.Combine(pathDestino, "Minimarket_MU_Marketdb_" & t & ".sql")
                mb = dbackupx.ExportarSql(connx, fileMarket, "Marketdb (Local)", "Minimarket MU")
            End If
        Catch ex As Exception
            MsgBox("Error en backup de Marketdb: " & ex.Message, vbCritical)
        Finally
            dbackupx.Dconx()
        End Try

        ' ---------- BACKUP MBACK ----------
        Try
            If dbackupx.Conecta Then
                Dim fileMback As String = Path.Combine(pathDestino, "Minimarket_MU_mback_" & t & ".sql")
                qb = dbackupx.ExportarSql(conn, fileMback, "mback (Local)", "Minimarket MU")
            End If
        Catch ex As Exception
            MsgBox("Error en backup de mback: " & ex.Message, vbCritical)
        Finally
            dbackupx.Dcon()
        End Try

        ' ---------- BACKUP WEB (connq) ----------
        Try
            If dbackupx.Conectaq Then
                Dim fileWeb As String = Path.Combine(pathDestino, "Minimarket_MU_web_" & t & ".sql")
                wb = dbackupx.ExportarSql(connq, fileWeb, "Web", "Minimarket MU")
            End If
        Catch ex As Exception
            MsgBox("Error en backup de la Web: " & ex.Message, vbCritical)
        Finally
            dbackupx.Dconq()
        End Try

        ' If Marketdb and mback export but Conectaq fails, wb stays False and the result is False
        ' even though two files were written.
        Return mb AndAlso qb AndAlso wb
    End Function

End Class
