' Declares parameterless shared events on a nested SMTP class, so handlers attach to the class
' itself rather than to instances.
Imports ZENTEDOR.MyRegistry.RegistrySection

Public Class MyMail
   Class SMTP
      Public Shared Event UnknownError()
      Public Shared Event ConnectionFailed()
      Public Shared Event LoginFailed()
      Public Shared Event SendingFailed()
      Public Shared Event SendingAborted()
      Public Shared Event Ok()
   End Class

End Class
