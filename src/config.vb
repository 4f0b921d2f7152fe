Imports System.IO
Imports System.Text

Module config
    Public HttpPort As String
    Public HttpInterface As String

    ' Liesst die Konfigurationsdatei ein und trennt die Parameter und Werte auf.
    Public Function init()
        Dim tmpline() As String
        Dim konf As String = "wikiserverconfig.py"
        ' Datei lesen
        If File.Exists(konf) = False Then
            MsgBox("Die Konfigurationsdatei """ & konf & """ kann nicht gelesen werden! Bitte Konfigurationsdatei überprüfen!",MsgBoxStyle.Critical)
            ' On this path the defaults below are not applied, so HttpPort and HttpInterface keep
            ' their previous values.
            Return False
        End If

        Dim fs As FileStream = New FileStream(konf, FileMode.Open, FileAccess.Read)
        ' Encoding.Default reads the file in the system ANSI code page, not UTF-8.
        Dim sr As StreamReader = New StreamReader(fs, Encoding.Default)

        While (sr.Peek <> -1)
            ' Trimmt eine Zeile der Konfiguration
            Dim line As String = Trim(sr.ReadLine)

            'Zeile auf Kommentar oder Blanco überprüfen
            If line <> "" AndAlso line.Substring(0,1) <> "#" Then
                ' Zeile in Name und Wert trennen
                tmpline = line.Split("=")
                ' HTTP Port setzen
                If Trim(tmpline(0)) = "port" Then
                    ' Kommentar hinter Wert löschen
                    tmpline = Trim(tmpline(1)).Split("#")
                    HttpPort = Trim(tmpline(0))
                End If
                
                ' IP Adresse setzen
                If Trim(tmpline(0)) = "hostname" Then
                    ' Kommentar hinter Wert löschen
                    tmpline = Trim(tmpline(1)).Split("#")
                    ' Single quotes are removed so that a Python string literal such as
                    ' 'localhost' yields the bare host name.
                    HttpInterface = Trim(tmpline(0).Replace("'", ""))
                End If
            
            End If
        End While
        sr.Close()

        ' Standardwerte
        If HttpPort = "" Then
            HttpPort = "8080"
        End If
        ' In VB an unset string equals "", so defaults cover both missing keys and keys given an
        ' empty value.
        If HttpInterface = "" Then
            HttpInterface = "127.0.0.1"
        End If

        Return True
    End Function
End Module
