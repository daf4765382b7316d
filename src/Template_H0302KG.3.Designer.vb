Partial Public Class Template_H0302KG
    Inherits GrapeCity.Win.MultiRow.Template

End Class
