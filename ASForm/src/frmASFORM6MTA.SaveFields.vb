' Saves the ASFORM6MTA form into its database row, the one whose doc_id matches Key, each time
' UpdateDoc is called. The method first records the current diagram index and calls
' RBController.clearDisabledFields on the form's controls. It then sends gcn_SO one UPDATE per
' column: timestamps, study and visit fields, every radio button, checkbox and text box in form
' order, and the diagram index. After the columns it passes the serialized annotations to
' SaveAnnotationsToFile, rebuilds the annotation summary column piece by piece, registers the
' document with AllAnnotationsDAL and, when the chart holds annotations, adds its image. Success
' sets Saved and returns True; any exception is shown in a message box and the method returns
' False.
Imports SOAnnotationChart

Partial Class frmASFORM6MTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every field with UPDATE statements only, so a row with doc_id equal to Key must
    ''' already exist. If no row matches, each statement changes nothing and nothing here reports
    ''' it. rsData is used only by the annotation file save near the end. Each statement runs on its
    ''' own, and nothing here undoes the statements that already ran when a later one fails.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        ' One Try wraps the whole save, so a failure at any step skips every step after it,
        ' including Saved = True, and goes to the message box below.
        Try
            ' Records the chart's current diagram index under the form name before any column is
            ' written. getDiagramIndex is called again for the idiagram column further down.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM6MTA")
            ' Runs before any control value is read, so every statement below stores the controls
            ' as this call leaves them.
            RBController.clearDisabledFields(Me.Controls)

            Dim SQL As String
            SQL = ""

            ' A single captured moment feeds changedate, changetime and createdttm. If Now were
            ' read for each one, the three could disagree when a second, or midnight, passes
            ' between statements.
            Dim stamp As DateTime = Now
            ' The date is passed as an unquoted DATE(year, month, day) call. Every statement in
            ' the method ends with WHERE doc_id=[Key], with Key placed inside the bracket string
            ' delimiters exactly as it is held.
            SQL = "UPDATE ASFORM6MTA SET changedate=DATE(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & ") WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' "HH" is the 24-hour clock with two-digit parts. For example, a stamp at 2:05:09 in
            ' the afternoon is stored as [14:05:09].
            SQL = "UPDATE ASFORM6MTA SET changetime=[" & stamp.ToString("HH:mm:ss") & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' createdttm is set to the current moment when the document is new, and an edit keeps
            ' it. Components are unpadded, so a month of 3 appears as 3, not 03.
            SQL = "UPDATE ASFORM6MTA SET createdttm=DATETIME(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & "," & stamp.Hour.ToString & "," & stamp.Minute.ToString & "," & stamp.Second.ToString & ") WHERE doc_id=[" & Key & "]"
            ' The statement text is always built, but it is executed only for a new document.
            If NewDoc Then gcn_SO.Execute(SQL)

            ' Free-text values go through sanitize before being placed between [ and ], the string
            ' delimiters used by all text columns here.
            SQL = "UPDATE ASFORM6MTA SET studyid = [" & sanitize(Me.txtstudyid.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' An empty box stores 0. Otherwise Val reads the leading number, so "12" gives 12,
            ' "3.5" gives 3.5 and "abc" gives 0. Invariant-culture formatting keeps the decimal
            ' point as "." so the unquoted number stays valid SQL under any locale.
            SQL = "UPDATE ASFORM6MTA SET visitnum = " & If(String.IsNullOrEmpty(txtVisitNumber.Text), "0", Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture)) & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' No WHERE clause is appended here. getUpdateDateString receives the box text and Key,
            ' and its returned text completes the statement after "mdate = ".
            SQL = "UPDATE ASFORM6MTA SET mdate = " + getUpdateDateString(Me.mtxtdate.Text, Key, False)
            gcn_SO.Execute(SQL)
            ' Checked.ToString gives "True" or "False". Its first character, T or F, is wrapped as
            ' (.T.) or (.F.), the logical literal used by every radio and checkbox column. Each
            ' radio option has its own column, so a yes/no pair writes two columns, and both are
            ' stored as .F. when neither option is selected.
            SQL = "UPDATE ASFORM6MTA SET rbrtnhsily = (." & Me.rbrtnhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbrtnhsiln = (." & Me.rbrtnhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' The free-text box is saved whatever the radio pair above holds. The code does not
            ' tie text columns to any radio state.
            SQL = "UPDATE ASFORM6MTA SET txtrtnhsil = [" & sanitize(Me.txtrtnhsil.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbrtyhsily = (." & Me.rbrtyhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbrtyhsiln = (." & Me.rbrtyhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbrhpvvy = (." & Me.rbrhpvvy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbrhpvvn = (." & Me.rbrhpvvn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbanswaby = (." & Me.rbanswaby.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbanswabn = (." & Me.rbanswabn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtanswab = [" & sanitize(Me.txtanswab.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' This group has three options, so three logical columns are written, one per radio
            ' button.
            SQL = "UPDATE ASFORM6MTA SET rbaspy = (." & Me.rbaspy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbaspn = (." & Me.rbaspn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbaspna = (." & Me.rbaspna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' From here each checkbox has its own column, and any number of them can be stored as
            ' .T. together.
            SQL = "UPDATE ASFORM6MTA SET chasppord = (." & Me.chasppord.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chaspitch = (." & Me.chaspitch.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chasplure = (." & Me.chasplure.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chasppdras = (." & Me.chasppdras.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chaspirrit = (." & Me.chaspirrit.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chaspbleed = (." & Me.chaspbleed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chasppdbm = (." & Me.chasppdbm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chaspother = (." & Me.chaspother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' txtaspoth is stored even when chaspother is unchecked. Its column simply receives
            ' whatever text the box holds.
            SQL = "UPDATE ASFORM6MTA SET txtaspoth = [" & sanitize(Me.txtaspoth.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbdny = (." & Me.rbdny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbdnn = (." & Me.rbdnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbdnna = (." & Me.rbdnna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Same one-column-per-checkbox pattern for this group; the two related text boxes are
            ' written after the last checkbox.
            SQL = "UPDATE ASFORM6MTA SET chdnap = (." & Me.chdnap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnwn = (." & Me.chdnwn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnthick = (." & Me.chdnthick.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnfpod = (." & Me.chdnfpod.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnindur = (." & Me.chdnindur.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnulcfis = (." & Me.chdnulcfis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnsfc = (." & Me.chdnsfc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnother = (." & Me.chdnother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdngran = (." & Me.chdngran.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnhm = (." & Me.chdnhm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chdnpabn = (." & Me.chdnpabn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtdnfpod = [" & sanitize(Me.txtdnfpod.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtdnother = [" & sanitize(Me.txtdnother.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Three-option radio group followed by its free-text box, each written as its own
            ' column.
            SQL = "UPDATE ASFORM6MTA SET rbinny = (." & Me.rbinny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbinnn = (." & Me.rbinnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbinndnc = (." & Me.rbinndnc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtinnoth = [" & sanitize(Me.txtinnoth.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Two separate yes/no radio pairs are written here, followed by the checkboxes and
            ' text box that come after them.
            SQL = "UPDATE ASFORM6MTA SET rbhrapy = (." & Me.rbhrapy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbhrapn = (." & Me.rbhrapn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbhraay = (." & Me.rbhraay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbhraan = (." & Me.rbhraan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraasw = (." & Me.cbhraasw.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraadif = (." & Me.cbhraadif.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraaputt = (." & Me.cbhraaputt.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraapro = (." & Me.cbhraapro.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraahem = (." & Me.cbhraahem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraasto = (." & Me.cbhraasto.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraable = (." & Me.cbhraable.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET cbhraaoth = (." & Me.cbhraaoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txthraaoth = [" & sanitize(Me.txthraaoth.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfy = (." & Me.rbosfy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfn = (." & Me.rbosfn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Each item in this run has four columns: a checkbox, a pair of radio buttons ending
            ' in i and p, and a text box. All four are written independently, so an unchecked box
            ' still stores whatever its radios and text hold.
            SQL = "UPDATE ASFORM6MTA SET chosfble = (." & Me.chosfble.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfblei = (." & Me.rbosfblei.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfblep = (." & Me.rbosfblep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfble = [" & sanitize(Me.txtosfble.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosfinf = (." & Me.chosfinf.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfinfi = (." & Me.rbosfinfi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfinfp = (." & Me.rbosfinfp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfinf = [" & sanitize(Me.txtosfinf.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosfhem = (." & Me.chosfhem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfhemi = (." & Me.rbosfhemi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfhemp = (." & Me.rbosfhemp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfhem = [" & sanitize(Me.txtosfhem.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosffi = (." & Me.chosffi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosffii = (." & Me.rbosffii.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosffip = (." & Me.rbosffip.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosffi = [" & sanitize(Me.txtosffi.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosffis = (." & Me.chosffis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosffisi = (." & Me.rbosffisi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosffisp = (." & Me.rbosffisp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosffis = [" & sanitize(Me.txtosffis.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosfsc = (." & Me.chosfsc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfsci = (." & Me.rbosfsci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfscp = (." & Me.rbosfscp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfsc = [" & sanitize(Me.txtosfsc.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosfhsv = (." & Me.chosfhsv.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfhsvi = (." & Me.rbosfhsvi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfhsvp = (." & Me.rbosfhsvp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfhsv = [" & sanitize(Me.txtosfhsv.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosfexc = (." & Me.chosfexc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfexci = (." & Me.rbosfexci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfexcp = (." & Me.rbosfexcp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfexc = [" & sanitize(Me.txtosfexc.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET chosfoth = (." & Me.chosfoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfothi = (." & Me.rbosfothi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbosfothp = (." & Me.rbosfothp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtosfoth = [" & sanitize(Me.txtosfoth.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Yes/no pairs (one of them three-way) stored option by option. Unanswered pairs are
            ' stored as .F. in every column of the pair.
            SQL = "UPDATE ASFORM6MTA SET rbcssfcy = (." & Me.rbcssfcy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcssfcn = (." & Me.rbcssfcn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsbpy = (." & Me.rbcsbpy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsbpn = (." & Me.rbcsbpn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsbpna = (." & Me.rbcsbpna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsphsily = (." & Me.rbcsphsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsphsiln = (." & Me.rbcsphsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsnhsily = (." & Me.rbcsnhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcsnhsiln = (." & Me.rbcsnhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' The txtpiwhy text is written right after the rbpiy/rbpin pair, independent of which
            ' option is selected.
            SQL = "UPDATE ASFORM6MTA SET rbpiy = (." & Me.rbpiy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpin = (." & Me.rbpin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpiwhy = [" & sanitize(Me.txtpiwhy.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcondy = (." & Me.rbcondy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbcondn = (." & Me.rbcondn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Stores the drop-down's displayed text, not a selected index, so exmnr1 holds
            ' whatever the control shows at save time.
            SQL = "UPDATE ASFORM6MTA SET exmnr1 = [" & sanitize(Me.ddlExaminer1.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' Each yes/no pair in this run is followed by its own text column. The run ends with
            ' txtpasum.
            SQL = "UPDATE ASFORM6MTA SET rbpaacy = (." & Me.rbpaacy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpaacn = (." & Me.rbpaacn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpaac = [" & sanitize(Me.txtpaac.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpaaay = (." & Me.rbpaaay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpaaan = (." & Me.rbpaaan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpaaa = [" & sanitize(Me.txtpaaa.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpahay = (." & Me.rbpahay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpahan = (." & Me.rbpahan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpaha = [" & sanitize(Me.txtpaha.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpaty = (." & Me.rbpaty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpatn = (." & Me.rbpatn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpat = [" & sanitize(Me.txtpat.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpacy = (." & Me.rbpacy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpacn = (." & Me.rbpacn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpac = [" & sanitize(Me.txtpac.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpaaby = (." & Me.rbpaaby.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET rbpaabn = (." & Me.rbpaabn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpaab = [" & sanitize(Me.txtpaab.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM6MTA SET txtpasum = [" & sanitize(Me.txtpasum.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            ' The diagram index is written unquoted as a number, read again from the chart rather
            ' than reusing the value passed to setLastDiagramIndex.
            SQL = "UPDATE ASFORM6MTA SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex.ToString & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)

            ' rsData, the form name, Key and the column name "annotation" go to the file save
            ' along with the chart's serialized annotations. This happens after all column
            ' updates, so a failure here leaves those columns already written.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORM6MTA", Key, "annotation")

            Dim outputSize As Integer
            Dim pos As Integer
            pos = 0
            ' The summary text is read once. Its length is the end point of the chunked write
            ' below.
            Dim strAnnSummary As String = SOAnnotationChartControl1.getClinicalDescriptors()
            outputSize = strAnnSummary.Length
            ' Clears the column before appending, so repeated saves do not pile new text onto old.
            ' This reset is the only statement here that uses '' rather than brackets. An empty
            ' summary skips the loop and leaves the column as ''.
            SQL = "UPDATE ASFORM6MTA SET annsummary = '' WHERE doc_id=[" + Key + "]"
            gcn_SO.Execute(SQL)
            pos = 0
            ' Appends the summary in pieces so that no single statement has to carry the whole
            ' text. The loop ends only when pos reaches outputSize, which depends on each
            ' increment being positive.
            Do While pos < outputSize
                ' determineIncrementAmount picks each piece's length from the current position and
                ' the total. For example, if it gave 200 for a 450-character summary, three
                ' statements would append 200, 200 and 50 characters.
                Dim incrementAmount As Integer = CInt(determineIncrementAmount(pos, outputSize))
                ' Each piece is sanitized on its own and appended with annsummary+[...]. If pos
                ' plus the increment ever passed the string's length, Substring would throw and
                ' the save would end in the Catch.
                SQL = "UPDATE ASFORM6MTA SET annsummary=annsummary+[" + sanitize(strAnnSummary.Substring(pos, incrementAmount)) + "] WHERE doc_id=[" + Key + "]"
                gcn_SO.Execute(SQL)
                ' Advancing by the same amount just used keeps the pieces contiguous, so the
                ' column ends up with the summary in its original order.
                pos = pos + incrementAmount
            Loop
            ' Registers this document's annotations with AllAnnotationsDAL under Key and the form
            ' name, after its own row is fully written.
            AllAnnotationsDAL.AddDoc(Key, "ASFORM6MTA", SOAnnotationChartControl1, True)
            Dim annotationToSave As AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' Uses Or rather than OrElse, so all five Count properties are read. Any other kind of
            ' annotation the list may hold does not count toward this test.
            If ((annotationToSave.BiopsyAnnotations.Count > 0) _
                Or (annotationToSave.CalloutAnnotations.Count > 0) _
                Or (annotationToSave.MarkerAnnotations.Count > 0) _
                Or (annotationToSave.PolylineAnnotations.Count > 0) _
                Or (annotationToSave.RectangleAnnotations.Count > 0)) Then
                ' The chart image is added only when at least one of the five checked lists is
                ' non-empty. A chart with none of them saves no image.
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            ' Set only after every step above has succeeded. A failure anywhere leaves Saved
            ' unchanged.
            Saved = True
        Catch ex As Exception
            ' Shows the stack trace followed by the full exception text in one box, then returns
            ' False so the caller can tell that the save did not finish.
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString(), MsgBoxStyle.OkOnly, Nothing)
            Return False
        End Try
        ' Reached only when no exception occurred in the Try block.
        Return True
    End Function
End Class
