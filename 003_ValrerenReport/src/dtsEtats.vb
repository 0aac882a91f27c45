' Jeux de données des états dont les concepteurs lient la source à la table DONNEES ; les états
' reçoivent leurs données à l'exécution (ReportDataSource), la table reste vide.

Public Class dtsbalanceetsolde
    Inherits DataSet
    Public Sub New()
        Tables.Add("DONNEES")
    End Sub
End Class

Public Class dtscumulcompte
    Inherits DataSet
    Public Sub New()
        Tables.Add("DONNEES")
    End Sub
End Class

Public Class dtsControleBrouillardActes
    Inherits DataSet
    Public Sub New()
        Tables.Add("DONNEES")
    End Sub
End Class

Public Class dtsTableauOG24
    Inherits DataSet
    Public Sub New()
        Tables.Add("DONNEES")
    End Sub
End Class

Public Class dtsTableauOG27
    Inherits DataSet
    Public Sub New()
        Tables.Add("DONNEES")
    End Sub
End Class

Public Class dtsBalanceReconstitutionResultatFiscal
    Inherits DataSet
    Public Sub New()
        Tables.Add("DONNEES")
    End Sub
End Class

''' <summary>Adaptateur des concepteurs : seul ClearBeforeFill est utilisé, les données sont lues par le code.</summary>
Public Class DONNEESTableAdapterEtat
    Inherits System.ComponentModel.Component
    Public Property ClearBeforeFill As Boolean
End Class

Namespace dtsToutesEcrituresTableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace

Namespace dtsbalanceetsoldeTableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace

Namespace dtscumulcompteTableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace

Namespace dtscumulmoismodeTableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace

Namespace dtsed2035TableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace

Namespace dtslisteimmosTableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace

Namespace dtsCumulactesmoisTableAdapters
    Public Class DONNEESTableAdapter
        Inherits DONNEESTableAdapterEtat
    End Class
End Namespace
