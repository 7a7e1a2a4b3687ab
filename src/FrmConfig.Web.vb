Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ' Les quatre panneaux des services en ligne (FLWeb) : hauteur de la zone, coins arrondis
    Private Sub WebPanels()
        For Each pn In {PnWeb1, PnWeb2, PnWeb3, PnWeb4}
            pn.Height = Math.Max(pn.Height, FLWeb.ClientSize.Height - FLWeb.Padding.Vertical - pn.Margin.Vertical)
            RoundButton(pn)
        Next
    End Sub
End Class
