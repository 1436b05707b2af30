''' <summary>
''' Never shown: holds the website download's work lists (robots.txt text, blocked paths, pages
''' done, pages to fetch, all links).
''' </summary>
Public Class Form41
End Class
