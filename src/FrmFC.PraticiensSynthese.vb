' Builds an activity summary for one practitioner, or for all of them, over the date range in
' SMDt1 and SMDt2, and writes the figures into the SM text boxes. SMResult runs three queries in a
' row through Conn, and each one reuses the shared SSQL string and RD reader. That is why each
' result is read before the next Conn call. SMSearchAll_Click widens the range before calling
' SMResult, and SMListMed_Click opens the practitioner menu where the user clicked. FlexSMRef runs
' only after every figure is set.
Imports System.DirectoryServices
Imports C1.Win.C1FlexGrid
Imports Dicom
Imports Microsoft
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text.Json

Partial Public Class FrmFC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills revenue (TxtSM1), charges (TxtSM2), patients (TxtSM3), care count (TxtSM4) and
    ''' appointments (TxtSM5), and puts percentage captions in the matching double-digit boxes. It
    ''' resets them first so that an empty result never leaves figures from an earlier run.
    ''' </summary>
    Private Sub SMResult()
        TxtSM1.Text = "0" : TxtSM2.Text = "0" : TxtSM3.Text = "0" : TxtSM4.Text = "0" : TxtSM5.Text = "0"
        TxtSM11.Text = "" : TxtSM22.Text = "" : TxtSM33.Text = "" : TxtSM44.Text = "" : TxtSM55.Text = ""
        Dim dts1 = SMDt1.Value
        Dim dts2 = SMDt2.Value
        Dim mmd = SMListMed.Text
        ' Doubling single quotes stops a name such as one with an apostrophe from ending the SQL
        ' literal early. The comparisons with the sentinel "Tous les praticiens" use the unescaped
        ' mmd.
        Dim mmdSql = mmd.Replace("'", "''")
        If mmd <> "Tous les praticiens" Then
            ' Each share is the practitioner total times 100.0 divided by the overall total,
            ' rounded to a whole number. For example, 300 of 1200 in vers gives "25 %". NULLIF
            ' turns a zero overall total into NULL, so the division never divides by zero.
            SSQL = "SELECT 
                SUM(CASE WHEN med = '" & mmdSql & "' THEN vers ELSE 0 END) AS Vers_Med,
                COUNT(DISTINCT CASE WHEN med = '" & mmdSql & "' THEN codep END) AS Pats_Admin,
                COUNT(CASE WHEN med = '" & mmdSql & "' THEN num END) AS Soins_Admin,
                    CONCAT(CAST(ROUND(
                    SUM(CASE WHEN med = '" & mmdSql & "' THEN vers ELSE 0 END) * 100.0 
                    / NULLIF(SUM(vers), 0), 0
                ) AS INT), ' %') AS Pct_Vers,
                                    CONCAT(CAST(ROUND(
                    COUNT(DISTINCT CASE WHEN med = '" & mmdSql & "' THEN codep END) * 100.0 
                    / NULLIF(COUNT(DISTINCT codep), 0), 0
                ) AS INT), ' %') AS Pct_Pats,

                CONCAT(CAST(ROUND(
                    COUNT(CASE WHEN med = '" & mmdSql & "' THEN num END) * 100.0 
                    / NULLIF(COUNT(num), 0), 0
                ) AS INT), ' %') AS Pct_Soins
            FROM soins
            Where dates>='" & dts1.ToString(FDT) & "' and dates<='" & dts2.ToString(FDT) & "' and soins.del=0"
        Else
            ' The three constant '0' columns keep the column count at six, but only the
            ' practitioner branch reads columns 3 to 5.
            SSQL = "SELECT 
                SUM( vers ) AS Vers,
                COUNT(DISTINCT  codep ) AS Pats,
                COUNT( num ) AS Soins,
                '0','0','0'
                FROM soins
                Where dates>='" & dts1.ToString(FDT) & "' and dates<='" & dts2.ToString(FDT) & "' and soins.del=0"
        End If
        Clipboard.SetText(SSQL & vbCrLf & mmd)
        Conn(DataSRC, SSQL)
        If RD.HasRows Then
            RD.Read()
            ' Val gives 0 for a NULL or empty sum. The "#,##" format prints zero as an empty
            ' string and 1234567 as "1,234,567".
            TxtSM1.Text = Val(RD(0).ToString).ToString("#,##")
            TxtSM3.Text = Val(RD(1).ToString).ToString("#,##")
            TxtSM4.Text = Val(RD(2).ToString).ToString("#,##")
            If mmd <> "Tous les praticiens" Then
                TxtSM11.Text = RD(3) & " du revenu total"
                TxtSM33.Text = RD(4) & " des patients soignés"
                TxtSM44.Text = RD(5) & " des soins totaux"
            End If
        End If
        If mmd <> "Tous les praticiens" Then
            ' total_general adds distributions (qte times pu) and charges for everyone in the
            ' range. total_benif keeps only rows whose benif is the practitioner. COALESCE turns
            ' an empty side into 0.
            SSQL = "SELECT 
                    COALESCE((SELECT sum(qte * pu) FROM distph WHERE dated >= '" & dts1.ToString(FDT) & "'  AND dated <= '" & dts2.ToString(FDT) & "'), 0)
                  + COALESCE((SELECT sum(cout)     FROM charge  WHERE datec >= '" & dts1.ToString(FDT) & "'  AND datec <= '" & dts2.ToString(FDT) & "'), 0)
                  AS total_general,
                    COALESCE((SELECT sum(qte * pu) FROM distph WHERE dated >= '" & dts1.ToString(FDT) & "'  AND dated <= '" & dts2.ToString(FDT) & "' AND benif = '" & mmdSql & "'), 0)
                  + COALESCE((SELECT sum(cout)     FROM charge  WHERE datec >= '" & dts1.ToString(FDT) & "'  AND datec <= '" & dts2.ToString(FDT) & "' AND benif = '" & mmdSql & "'), 0)
                  AS total_benif"
        Else
            ' Both columns hold the same overall total, so TxtSM2 shows the full charges.
            SSQL = "SELECT 
                    COALESCE((SELECT sum(qte * pu) FROM distph WHERE dated >= '" & dts1.ToString(FDT) & "'  AND dated <= '" & dts2.ToString(FDT) & "'), 0)
                  + COALESCE((SELECT sum(cout)     FROM charge  WHERE datec >= '" & dts1.ToString(FDT) & "'  AND datec <= '" & dts2.ToString(FDT) & "'), 0)
                  AS total_general,
                    COALESCE((SELECT sum(qte * pu) FROM distph WHERE dated >= '" & dts1.ToString(FDT) & "'  AND dated <= '" & dts2.ToString(FDT) & "'), 0)
                  + COALESCE((SELECT sum(cout)     FROM charge  WHERE datec >= '" & dts1.ToString(FDT) & "'  AND datec <= '" & dts2.ToString(FDT) & "'), 0)
                  AS total_benif"
        End If
        Conn(DataSRC, SSQL)
        If RD.HasRows Then
            RD.Read()
            TxtSM2.Text = Val(RD(1).ToString).ToString("#,##")
            If mmd <> "Tous les praticiens" Then
                ' The share is computed only when the overall total is positive. For example, 250
                ' of 1000 gives "25.00% des charges total".
                If RD(0) > 0 Then
                    TxtSM22.Text = IIf(RD(0) = 0, "0%", Format(((RD(1) / RD(0)) * 100), "0.00") & "%") & " des charges total"
                End If
            End If
        End If
        If mmd <> "Tous les praticiens" Then
            ' total_planning counts appointments in the range. Expr1 counts those that join a
            ' soins row for the same patient on the same date, and these count as kept
            ' appointments.
            SSQL = "SELECT
                    (SELECT COUNT(num) FROM Planning WHERE drdv >= '" & dts1.ToString(FDT) & "'  AND drdv <= '" & dts2.ToString(FDT) & "' and med='" & mmdSql & "') AS total_planning,
                    COUNT(Planning.num) AS Expr1
                    FROM Planning
                    INNER JOIN Soins ON Planning.codep = Soins.codep 
                    AND Planning.drdv = Soins.dates
                    WHERE Planning.drdv >= '" & dts1.ToString(FDT) & "' AND Planning.drdv <='" & dts2.ToString(FDT) & "' and Planning.med='" & mmdSql & "'"
        Else
            SSQL = "SELECT
                    (SELECT COUNT(num) FROM Planning WHERE drdv >= '" & dts1.ToString(FDT) & "'  AND drdv <= '" & dts2.ToString(FDT) & "' ) AS total_planning,
                    COUNT(Planning.num) AS Expr1
                    FROM Planning
                    INNER JOIN Soins ON Planning.codep = Soins.codep 
                    AND Planning.drdv = Soins.dates
                    WHERE Planning.drdv >= '" & dts1.ToString(FDT) & "' AND Planning.drdv <='" & dts2.ToString(FDT) & "'"
        End If
        Conn(DataSRC, SSQL)
        If RD.HasRows Then
            RD.Read()
            TxtSM5.Text = RD(0).ToString
            ' For example, 40 appointments with 30 matched gives "75.00% sont respectés".
            TxtSM55.Text = IIf(RD(0) = 0, "0%", Format(((RD(1) / RD(0)) * 100), "0.00") & "%") & " sont respectés"
        End If
        ' Puts back "0" where the "#,##" format left the box blank, and clears the caption as
        ' well.
        If TxtSM1.Text = "" Then TxtSM1.Text = "0" : TxtSM11.Text = ""
        If TxtSM2.Text = "" Then TxtSM2.Text = "0" : TxtSM22.Text = ""
        If TxtSM3.Text = "" Then TxtSM3.Text = "0" : TxtSM33.Text = ""
        If TxtSM4.Text = "" Then TxtSM4.Text = "0" : TxtSM44.Text = ""
        If TxtSM5.Text = "" Then TxtSM5.Text = "0" : TxtSM55.Text = ""
        FlexSMRef()
    End Sub

    ''' <summary>
    ''' Sets the range from the earliest soins date, with no del filter, up to now. If no date
    ''' exists, both ends become today.
    ''' </summary>
    Private Sub SMSearchAll_Click(sender As Object, e As EventArgs) Handles SMSearchAll.Click
        SSQL = "Select min(dates) From soins "
        Conn(DataSRC, SSQL)
        If RD.HasRows Then RD.Read()
        ' The second HasRows test stops RD(0) from being read when the query returned no row.
        If RD.HasRows AndAlso Not IsDBNull(RD(0)) Then
            SMDt1.Value = RD(0)
            SMDt2.Value = Date.Now
        Else
            SMDt1.Value = Date.Now
            SMDt2.Value = Date.Now
        End If
        SMResult()
    End Sub

    Private Sub SMListMed_Click(sender As Object, e As EventArgs) Handles SMListMed.Click
        ' The menu is filled before it is shown. It opens at the mouse position, converted to
        ' SMListMed's client coordinates.
        LoadSMMenu()
        menuMed.Show(SMListMed, SMListMed.PointToClient(MousePosition))
    End Sub
End Class
