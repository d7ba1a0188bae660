Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports cspCalculateStructure.clsCalculate
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    Public WithEvents CbskSpread As FarPoint.Win.Spread.FpSpread
End Class
