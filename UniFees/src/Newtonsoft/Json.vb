' Declares an empty, assembly-internal class reachable as Newtonsoft.Json.Linq.JObject.
Namespace Newtonsoft

    Friend Class Json

        Friend Class Linq

            Friend Class JObject

            End Class
        End Class

    End Class

End Namespace
