Option Compare Text
Option Explicit On

Partial Public Class CFDlgPlotPdf
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "MEMBRI PRIVATI (Properties) DEL PLOT NAZIONE"


#End Region

#Region "METODI PRIVATI (Methods) COMUNI A PLOT NAZIONE E NON NAZIONE"

    ''' <summary>
    ''' Sostituisce con # la radice del path Plot
    ''' </summary>
    Private Function ReplaceStartRoot(ByVal RootPath As String) As String

        Dim m_PathPlotSubstring As String = RootPath

        ' In VB, Nothing equals String.Empty, so both are returned unchanged.
        If (RootPath <> String.Empty) Then

            ' The four roots must not be Nothing, or StartsWith throws outside the Try. When
            ' several roots match, the last check's result is kept.
            If (RootPath.StartsWith(m_RootNasClient)) Then
                m_PathPlotSubstring = RootPath.Replace(m_RootNasClient, "#")
            End If

            If (RootPath.StartsWith(m_IpNasClient)) Then
                m_PathPlotSubstring = RootPath.Replace(m_IpNasClient, "#")
            End If

            If (RootPath.StartsWith(m_RootServerClient)) Then
                m_PathPlotSubstring = RootPath.Replace(m_RootServerClient, "#")
            End If

            If (RootPath.StartsWith(m_IpServerClient)) Then
                m_PathPlotSubstring = RootPath.Replace(m_IpServerClient, "#")
            End If

            'Caso 4 né linux né windows, prendo da \\PC\cartella a \cartella
            Try

                ' Runs only when no root matched. Example: "\\PC\cartella\a.pdf" loses "\\", then
                ' "PC" becomes "#", giving "#\cartella\a.pdf".
                If m_PathPlotSubstring = RootPath AndAlso RootPath.Replace("\\", "").IndexOf("\") >= 0 Then
                    RootPath = RootPath.Replace("\\", "")
                    ' Skipped when no "\" remains, so the "/" pass below can run; the empty Catch keeps
                    ' whatever result was set before a failure.
                    m_PathPlotSubstring = RootPath.Replace(RootPath.Substring(0, RootPath.IndexOf("\")), "#")
                End If


                ' Reached when the backslash pass left the result unchanged, as for a path
                ' separated by "/".
                If m_PathPlotSubstring = RootPath Then
                    RootPath = RootPath.Replace("\\", "")
                    m_PathPlotSubstring = RootPath.Replace(RootPath.Substring(0, RootPath.IndexOf("/")), "#")
                End If

            Catch ex As Exception

            End Try

        End If


        Return m_PathPlotSubstring

    End Function


#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
