' Stand-in für UPSShippingTool.Package, ein Paket der Sendung der UPS-Versandkomponente.
Namespace Global.UPSShippingTool

    Public Class Package

        Public Enum DimensionalUnitOfMeasures
            CM
            [IN]
        End Enum

        Public Enum PackageTypes
            CustomerSuppliedPackage
            UPSLetter
            Tube
            PAK
            ExpressBox
        End Enum

        Public Enum OverSizeTypes
            None
            OS1
            OS2
            OS3
        End Enum

        Public Property Description As String
        Public Property PackageType_Required As PackageTypes
        Public Property DimensionalUnitOfMeasure As DimensionalUnitOfMeasures
        Public Property DimensionLength As Integer
        Public Property DimensionWidth As Integer
        Public Property DimensionHeight As Integer
        Public Property WeightUnitOfMeasure As UPSShippingService.WeightUnitOfMeasure
        Public Property Weight_Required As Decimal
        Public Property AdditionalHandling As Boolean
        Public Property OverSize As OverSizeTypes
        Public ReadOnly Property ServiceOptions As New _PPackageServiceOptionsContainer

    End Class

End Namespace
