Partial Class dsTransportationRpt

End Class
