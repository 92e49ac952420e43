Friend Module DataAccess

    ' Base de dados do projeto (CompanyName)
    Public Connection As DatabaseHelper
    ' Base de dados do exercício aberto (ConnectionPart)
    Public ActiveConnection As DatabaseHelper
    ' Base de dados de configuração (ReportFooter)
    Public QueryGateway As DatabaseHelper

End Module
