Partial Class FrmDicomServer
    Inherits Form

    ' Éléments d'interface
    Private pnlHeader As Panel
    Private lblTitre As Label
    Private lblSousTitre As Label
    Private lblStatutBadge As Label

    Private grpConfig As GroupBox
    Private lblAETitle As Label
    Private txtAETitle As TextBox
    Private lblPort As Label
    Private numPort As NumericUpDown
    Private lblDossier As Label
    Private txtDossier As TextBox
    Private btnParcourir As Button
    Private btnDemarrer As Button
    Private btnArreter As Button
    Private btnTesterDb As Button
    Private btnOuvrirDossier As Button

    Private grpStats As GroupBox
    Private lblStatRadios As Label
    Private lblStatWorklist As Label
    Private lblStatEcho As Label

    Private grpLogs As GroupBox
    Private dgvLogs As DataGridView
    Private btnEffacerLogs As Button

    Private chkReduireSystray As CheckBox
    Private notifyIcon As NotifyIcon
    Private trayMenu As ContextMenuStrip

End Class
