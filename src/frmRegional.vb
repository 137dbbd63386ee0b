Option Strict On
Option Explicit On 
Imports System.Data
Imports System.IO
Partial Public Class frmRegional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run here because the Load handler writes into the text boxes it
    ''' creates; a box left unset by the registry keeps its designer default, such as "150" rows or
    ''' "no" for the log.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Saving happens in two independent stages. First each field is checked and written to the
    ''' registry under "Dorvitia Stream", "Startup"; a rejected field keeps its earlier registry
    ''' value. Then every box, as it stands after the first stage, is written to the parameters XML.
    ''' The second stage runs even when the first one throws, and it does not repeat the first
    ''' stage's checks.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            'save decimal separator, if valid
            If Len(txtDecimal.Text) = 1 And (txtDecimal.Text = "." Or txtDecimal.Text = ",") Then
                ' Only a single "." or "," is accepted; for example ";" shows the message and
                ' nothing is written.
                SaveSetting("Dorvitia Stream", "Startup", "DecimalSep", txtDecimal.Text)
            Else
                MsgBox("Decimal Separator value not accepted")
            End If

            'save date separator, if valid
            If Len(txtDate.Text) = 1 And (txtDate.Text = "/" Or txtDate.Text = ":" Or txtDate.Text = "." Or txtDate.Text = "_") Then
                ' Accepts "/", ":", "." or "_"; Load puts "/" in this box when the registry is
                ' empty.
                SaveSetting("Dorvitia Stream", "Startup", "DateSep", txtDate.Text)
            Else
                MsgBox("Date Separator value not accepted")
            End If

            'save Create DTD, if valid
            If txtDTD.Text = "yes" Or txtDTD.Text = "no" Then
                ' The comparison is exact and case-sensitive, so "Yes" or "YES" is skipped without
                ' any message, as with the other yes/no fields.
                SaveSetting("Dorvitia Stream", "Startup", "CreateDTD", txtDTD.Text)
            End If

            'save leading zeroes text file option, if valid
            If txtCSV.Text = "yes" Or txtCSV.Text = "no" Then
                SaveSetting("Dorvitia Stream", "Startup", "LeadingZeroes", txtCSV.Text)
            End If

            'save XSLT runtime folder location.
            If txtXSLTPath.Text <> "" Then
                ' Removes one trailing backslash, e.g. "C:\Reports\" becomes "C:\Reports". Because
                ' the text box itself is changed, the XML stage later writes the trimmed path too.
                If Mid(txtXSLTPath.Text, Len(txtXSLTPath.Text), 1) = "\" Then
                    txtXSLTPath.Text = Mid(txtXSLTPath.Text, 1, Len(txtXSLTPath.Text) - 1)
                End If
                SaveSetting("Dorvitia Stream", "Startup", "XSLT_Path", txtXSLTPath.Text)
            End If

            'save generate activity log, if valid
            If txtCreateLog.Text = "yes" Or txtCreateLog.Text = "no" Then
                SaveSetting("Dorvitia Stream", "Startup", "GenerateLog", txtCreateLog.Text)
            End If

            'save Crystal Reports location
            If txtCrystal.Text <> "" Then
                If Mid(txtCrystal.Text, Len(txtCrystal.Text), 1) = "\" Then
                    txtCrystal.Text = Mid(txtCrystal.Text, 1, Len(txtCrystal.Text) - 1)
                End If
                SaveSetting("Dorvitia Stream", "Startup", "Crystal_Reports_Path", txtCrystal.Text)
            End If

            'save Datagrid Rows number, if valid
            If txtDatagridRows.Text <> "" Then
                ' IsNumeric also accepts values such as "12.5" or "-3". A non-numeric entry is not
                ' saved; the box is reset to "150", so the registry keeps its old count while the
                ' XML receives "150".
                If IsNumeric(txtDatagridRows.Text) Then
                    SaveSetting("Dorvitia Stream", "Startup", "Datagrid_Rows", txtDatagridRows.Text)
                Else
                    txtDatagridRows.Text = "150"
                End If
            End If

            'save encoding
            If txtEncoding.Text <> "" Then
                ' Any non-empty text is stored as typed, with no check that it names a real
                ' encoding.
                SaveSetting("Dorvitia Stream", "Startup", "Encoding", txtEncoding.Text)
            End If

            'save real time (subfolder) processing, if valid
            If txtRealTime.Text = "yes" Or txtRealTime.Text = "no" Then
                SaveSetting("Dorvitia Stream", "Startup", "Real_Time", txtRealTime.Text)
            End If

            'display save messagebox
            MsgBox("The options have been saved")

        Catch eCrap As Exception
            ' A failure here skips the remaining registry writes and the success message, but not
            ' the XML stage below.
            MessageBox.Show(eCrap.ToString)

        End Try

        'save RUNTIME settings to the parameters file
        Dim dsData As New DataSet("FSI_Parameters")
        ' The DataSet and table names become the root and row element names in the written XML.
        Dim dtParam As New DataTable("Parameters")
        Try
            ' Column lookups such as "Real_Time" then match regardless of case.
            dtParam.CaseSensitive = False

            'set autoincrement ID column
            Dim tcp_ID As New DataColumn("SetID", GetType(System.Int32))
            With tcp_ID
                .AutoIncrement = True
                .AutoIncrementSeed = 1
                .AllowDBNull = False
                .Unique = True
            End With

            ' Every value is stored as a string, so "150" rows or "yes" are written exactly as the
            ' boxes hold them.
            dtParam.Columns.Add("Parameters_Use", GetType(String))
            dtParam.Columns.Add("Decimal_Separator", GetType(String))
            dtParam.Columns.Add("Date_Separator", GetType(String))
            dtParam.Columns.Add("Leading_Zeroes", GetType(String))
            dtParam.Columns.Add("Create_DTD", GetType(String))
            dtParam.Columns.Add("Activity_Log", GetType(String))
            dtParam.Columns.Add("XSLT_Path", GetType(String))
            dtParam.Columns.Add("Crystal_Folder", GetType(String))
            dtParam.Columns.Add("Datagrid_Rows", GetType(String))
            dtParam.Columns.Add("Encoding", GetType(String))
            dtParam.Columns.Add("Real_Time", GetType(String))

            dsData.Tables.Add(dtParam)

            Dim drMod As DataRow
            ' Only one row is ever built, so each save replaces the file's contents with a single
            ' Runtime row.
            drMod = dtParam.NewRow

            ' Marks the row's purpose so readers of the file can tell which parameter set it
            ' holds.
            drMod.Item("Parameters_Use") = "Runtime"

            'save RUNTIME decimal separator
            drMod.Item("Decimal_Separator") = (txtDecimal.Text)

            'save RUNTIME date separator
            drMod.Item("Date_Separator") = (txtDate.Text)

            'save RUNTIME leading zeroes yes/no
            drMod.Item("Leading_Zeroes") = (txtCSV.Text)

            'save RUNTIME Create DTD yes/no
            drMod.Item("Create_DTD") = (txtDTD.Text)

            'save RUNTIME activity log yes/no
            drMod.Item("Activity_Log") = (txtCreateLog.Text)

            'save RUNTIME XSLT path
            drMod.Item("XSLT_Path") = (txtXSLTPath.Text)

            'save RUNTIME Crystal Reports folder
            drMod.Item("Crystal_Folder") = (txtCrystal.Text)

            'save RUNTIME Datagrid rows
            drMod.Item("Datagrid_Rows") = (txtDatagridRows.Text)

            'save RUNTIME encoding
            drMod.Item("Encoding") = (txtEncoding.Text)

            'save RUNTIME real time processing
            drMod.Item("Real_Time") = (txtRealTime.Text)

            ' The row is added only after all columns are filled; NewRow alone does not put it in
            ' the table.
            dtParam.Rows.Add(drMod)

            ' WriteXml with a file name creates or overwrites the file named by FSI_Parameters.
            dsData.WriteXml(FSI_Parameters)

        Catch eCrap As Exception
            MsgBox(eCrap.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Starts from "." and "/" and replaces each box only when the registry holds a non-empty
    ''' value, so a missing key keeps the current box text.
    ''' </summary>
    Private Sub frmRegional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'form has loaded, initialize and check settings
        Dim sGetSet As String
        Try
            txtDecimal.Text = "."
            txtDate.Text = "/"

            'get decimal separator or use dot
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "DecimalSep", "")
            If sGetSet <> "" Then
                txtDecimal.Text = sGetSet
            End If

            'show decimal separator name
            If txtDecimal.Text = "." Then
                ' Any value other than "." is labelled "comma", even one that is not a comma.
                lbldot.Text = "dot"
            Else
                lbldot.Text = "comma"
            End If

            'get date separator
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "DateSep", "")
            If sGetSet <> "" Then
                txtDate.Text = sGetSet
            End If

            'show date separator name
            Select Case sGetSet
                Case "/"
                    Me.lblSlash.Text = "slash"
                Case ":"
                    Me.lblSlash.Text = "colon"
                Case "."
                    Me.lblSlash.Text = "dot"
                Case "_"
                    Me.lblSlash.Text = "underscore"
            End Select

            'get CreateDTD
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "")
            If sGetSet <> "" Then
                txtDTD.Text = sGetSet
            End If

            'get leading zeroes
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "LeadingZeroes", "")
            If sGetSet <> "" Then
                txtCSV.Text = sGetSet
            End If

            'get XSLT runtime folder
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "XSLT_Path", "")
            If sGetSet <> "" Then
                txtXSLTPath.Text = sGetSet
            End If

            'get generate log
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "GenerateLog", "")
            If sGetSet <> "" Then
                txtCreateLog.Text = sGetSet
            End If

            'get Crystal Reports location
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "Crystal_Reports_Path", "")
            If sGetSet <> "" Then
                txtCrystal.Text = sGetSet
            End If

            'get number of rows in Datagrid
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "Datagrid_Rows", "")
            If sGetSet <> "" Then
                txtDatagridRows.Text = sGetSet
            End If

            'get encoding
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "Encoding", "")
            If sGetSet <> "" Then
                txtEncoding.Text = sGetSet
            End If

            'get real time (subfolder processing) yes/no
            sGetSet = GetSetting("Dorvitia Stream", "Startup", "Real_Time", "")
            If sGetSet <> "" Then
                txtRealTime.Text = sGetSet
            End If

        Catch eCrap As Exception
            MessageBox.Show(eCrap.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the decimal label in step while the user edits.
    ''' </summary>
    Private Sub txtDecimal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDecimal.Leave
        If txtDecimal.Text = "." Then
            lbldot.Text = "dot"
        Else
            lbldot.Text = "comma"
        End If

    End Sub

    ''' <summary>
    ''' A value outside the four accepted separators leaves the label showing its previous name.
    ''' </summary>
    Private Sub txtDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.Leave
        Select Case Me.txtDate.Text
            Case "/"
                Me.lblSlash.Text = "slash"
            Case ":"
                Me.lblSlash.Text = "colon"
            Case "."
                Me.lblSlash.Text = "dot"
            Case "_"
                Me.lblSlash.Text = "underscore"
        End Select

    End Sub

    ''' <summary>
    ''' Closes without saving; edits not saved with btnSave are lost.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub
End Class
