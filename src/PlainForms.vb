' Screens that only ObjectForm fields or hidden menu items name, and that nothing a user can
' reach opens. They are plain forms so that the program compiles; no menu or route leads to them.
Public Class frmDashBoard
    Inherits System.Windows.Forms.Form
End Class
Public Class frmAboutUs
    Inherits System.Windows.Forms.Form
End Class
Public Class frmSplash
    Inherits System.Windows.Forms.Form
End Class
Public Class Lkey
    Inherits System.Windows.Forms.Form
End Class
Public Class frmSelfEnquiry
    Inherits System.Windows.Forms.Form
End Class
Public Class frmPromotion
    Inherits System.Windows.Forms.Form
End Class
Public Class frmPromotionProduct
    Inherits System.Windows.Forms.Form
End Class
Public Class frmColdCallFollowUp
    Inherits System.Windows.Forms.Form
End Class
Public Class frmColdCallFollowUpDetail
    Inherits System.Windows.Forms.Form
End Class
Public Class frmDash_Followup
    Inherits System.Windows.Forms.Form
End Class
Public Class frmDash_Attachment
    Inherits System.Windows.Forms.Form
End Class
Public Class frmDash_TypeOfEnquiry
    Inherits System.Windows.Forms.Form
End Class
Public Class frmDash_BookLossCancelEnquiry
    Inherits System.Windows.Forms.Form
End Class
Public Class frmProductOffer
    Inherits System.Windows.Forms.Form
End Class
Public Class frmCusContactPersonDetail
    Inherits System.Windows.Forms.Form
End Class
Public Class frmCusImportantDate
    Inherits System.Windows.Forms.Form
End Class
