Namespace WeldaTra.DALC

    ' ConClass asks these whether its connection is open (Pool) and whether a transaction is
    ' running (processTransaction); conClassAccessServiceTax asks 3002 / 0833.
    Public Module SingletonHolder1373
        Public Function Pool(ByVal con As ConClass) As Boolean
            Return con.ConOpened
        End Function
    End Module

    Public Module SingletonHolder0293
        Public Function processTransaction(ByVal con As ConClass) As Boolean
            Return con.TransactionStarted
        End Function
    End Module

    Public Module SingletonHolder3002
        Public Function Pool(ByVal con As conClassAccessServiceTax) As Boolean
            Return con.ConOpened
        End Function
    End Module

    Public Module SingletonHolder0833
        Public Function processTransaction(ByVal con As conClassAccessServiceTax) As Boolean
            Return con.TransactionStarted
        End Function
    End Module

End Namespace
