' Reads, writes and removes <add> key/value entries in an XML config file, loaded with XmlDocument
' and searched by XPath. Each call reloads the file from disk. SalvaChave saves it back and
' refreshes the section in ConfigurationManager. The file is msPastaTrabalho plus
' msArquivoExe1Config while OpcaoPastaTrabalho is True, otherwise the assembly's ".config" path.
' The attribute names and the XPath pattern come from fields.
Imports System.Configuration, System.Xml
Namespace AppSettings
Public Class ConfigSettings
#Region "Atributos"
    Private msKeyAdd As String = "key"
    Private msKeyValue As String = "value"
    ''' <summary>
    ''' New rebuilds this from msKeyAdd; setting KeyAdd afterwards does not change the pattern, only
    ''' the attribute name written by SalvaChave.
    ''' </summary>
    Private msStrFormat As String = "//add[@key='{0}']"
    ''' <summary>
    ''' Captured once, when the instance is created.
    ''' </summary>
    Private msPastaTrabalho As String = m_Inicial.gsPastaTrabalho
    Private mbOpcaoPastaTrab As Boolean = True
    Private msArquivoExe1Config As String = "Comanda.exe1.config"
    Private msArquivoExeConfig As String = System.Reflection.Assembly.GetExecutingAssembly.Location & ".config"
#End Region

#Region "Propriedades"
    Public WriteOnly Property ArquivoExeConfig() As String
        Set(ByVal value As String)
            msArquivoExeConfig = value
        End Set
    End Property
    Public WriteOnly Property ArquivoAppConfig() As String
        Set(ByVal value As String)
            msArquivoExe1Config = value
        End Set
    End Property
    Public WriteOnly Property KeyAdd() As String
        Set(ByVal value As String)
            msKeyAdd = value
        End Set
    End Property
    Public WriteOnly Property KeyValue() As String
        Set(ByVal value As String)
            msKeyValue = value
        End Set
    End Property
    Public WriteOnly Property PastaTrabalho() As String
        Set(ByVal value As String)
            msPastaTrabalho = value
        End Set
    End Property
    Public WriteOnly Property OpcaoPastaTrabalho() As Boolean
        Set(ByVal value As Boolean)
            mbOpcaoPastaTrab = value
        End Set
    End Property
    Public WriteOnly Property RenomearArquivoExeConfig() As String
        Set(ByVal value As String)
            Dim sassyName As String = My.Application.Info.AssemblyName

            ' Every occurrence of the assembly name in the path is replaced, folders included:
            ' with name "App", "D:\App\App.exe.config" and value "Novo" become
            ' "D:\Novo\Novo.exe.config".
            msArquivoExeConfig = msArquivoExeConfig.Replace(sassyName, value)

        End Set
    End Property
#End Region

#Region "Metodos"
    Public Sub New()
        msStrFormat = "//add[@" & msKeyAdd & "='{0}']"
    End Sub
    Public Function LerChave(ByVal secao As String, ByVal key As String, Optional ByVal sdefault As String = "") As String
        Dim retorno As String = sdefault

        Try

            Dim s1 As String = sdefault
            ' AjustaSecao turns "appSettings" into "//appSettings", so the section is found
            ' anywhere in the document.
            secao = AjustaSecao(secao)
            Dim xmlConfig As XmlDocument = loadConfigDocument()
            If xmlConfig Is Nothing Then
                Throw New InvalidOperationException("O arquivo de configuraçao não foi encontrado.")
            End If

            Dim xmlDocSecao As XmlNode = xmlConfig.SelectSingleNode(secao)
            If xmlDocSecao Is Nothing Then
                Throw New InvalidOperationException("A seção não existe no arquivo de configuração:" & Space(1) & secao)
            End If

            ' Unlike SalvaChave, the key is searched from the document root, not inside the
            ' section, so the first matching key in any section wins.
            Dim node As XmlNode = xmlConfig.DocumentElement.SelectSingleNode(String.Format(msStrFormat, key))
            If Not node Is Nothing Then
                retorno = node.Attributes(msKeyValue).Value
            End If
        Catch ex As InvalidOperationException

            ' A missing file or section yields sdefault; exceptions of other types propagate.
            retorno = sdefault
        End Try
        Return retorno
    End Function

    Public Sub SalvaChave(ByVal secao As String, ByVal key As String, ByVal value As String)

        Try
            secao = AjustaSecao(secao)
            Dim xmlConfig As XmlDocument = loadConfigDocument()
            If xmlConfig Is Nothing Then
                Throw New InvalidOperationException("Arquivo de configuraçao não foi encontrado.")
            End If
            Dim xmlDocSecao As XmlNode = xmlConfig.SelectSingleNode(secao)
            If xmlDocSecao Is Nothing Then
                Throw New InvalidOperationException("A seção não existe no arquivo de configuração:" & Space(1) & secao)
            End If
            'Verificar se a chave existe
            Dim node As XmlNode = xmlDocSecao.SelectSingleNode(String.Format(msStrFormat, key))

            If Not node Is Nothing Then

                node.Attributes(msKeyValue).Value = value
            Else

                Dim childElement As XmlElement = xmlConfig.DocumentElement
                childElement = xmlConfig.CreateElement("add")
                childElement.SetAttribute(msKeyAdd, key)
                childElement.SetAttribute(msKeyValue, value)

                'add elemento
                xmlDocSecao.AppendChild(childElement)
            End If


            ' Reached only when the file and section were found; otherwise the
            ' InvalidOperationException is swallowed and nothing is saved.
            xmlConfig.Save(getConfigFilePath())

            ' Leading slashes are stripped so the section name matches what ConfigurationManager
            ' expects; it rereads the section on next access.
            ConfigurationManager.RefreshSection(secao.TrimStart("/"c))
        Catch ex As InvalidOperationException


        End Try
    End Sub

    Public Sub RemoveChave(ByVal secao As String, ByVal key As String)
        Try
            secao = AjustaSecao(secao)
            Dim xmlConfig As XmlDocument = loadConfigDocument()
            If xmlConfig Is Nothing Then
                Throw New InvalidOperationException("Arquivo de configuraçao não foi encontrado.")
            End If
            Dim xmlDocSecao As XmlNode = xmlConfig.SelectSingleNode(secao)
            If xmlDocSecao Is Nothing Then
                Throw New InvalidOperationException("AppSettings section does not exist in configuration file" & Space(1) & secao)
            End If
            ' A NullReferenceException is rethrown as an exception naming the key; a missing file
            ' or section escapes as InvalidOperationException, which is not caught here.
            xmlDocSecao.RemoveChild(xmlDocSecao.SelectSingleNode(String.Format(msStrFormat, key)))
            xmlConfig.Save(getConfigFilePath())
        Catch ex As System.NullReferenceException


            Throw New System.Exception(String.Format("The Key {0} does not exist.", key), ex)
        End Try
    End Sub

    Private Function loadConfigDocument() As XmlDocument
        Dim xmlConfig As XmlDocument = Nothing
        Try
            xmlConfig = New XmlDocument
            ' With no resolver, external DTDs and entities are not fetched while loading.
            xmlConfig.XmlResolver = Nothing
            xmlConfig.Load(getConfigFilePath())
            Return xmlConfig
        Catch ex As Exception

            ' Any load failure returns Nothing, which the callers turn into
            ' InvalidOperationException.
            Return Nothing
        End Try

    End Function

    Private Function getConfigFilePath() As String
        If mbOpcaoPastaTrab Then
            ' E.g. folder "D:\Trab" gives "D:\Trab\" followed by msArquivoExe1Config.
            Return msPastaTrabalho & "\" & msArquivoExe1Config
        Else
            Return msArquivoExeConfig
        End If
    End Function

    Private Function AjustaSecao(ByVal secao As String) As String

        ' A section already containing "//" anywhere is left as it is.
        If Not secao.Contains("//") Then
            secao = "//" & secao
        End If
        Return secao
    End Function

#End Region
End Class
End Namespace
