Partial Class RelDANFE2


    Partial Class RelDANFE2DataTable

    End Class

End Class
