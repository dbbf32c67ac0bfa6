Partial Class frmSEInterface
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnHistogram As System.Windows.Forms.Button
    Friend WithEvents tbCrun As System.Windows.Forms.Button
    Friend WithEvents btnGoGo As System.Windows.Forms.Button
    Friend WithEvents btnGoTen As System.Windows.Forms.Button
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnHessian As System.Windows.Forms.Button
    Friend WithEvents btnSaddle As System.Windows.Forms.Button
    Friend WithEvents btnEigenStudy As System.Windows.Forms.Button
    Friend WithEvents btnForceStop As System.Windows.Forms.Button
    Friend WithEvents pbQUALETIXLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuParList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHessian As System.Windows.Forms.MenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton

End Class
