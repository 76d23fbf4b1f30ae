''' <summary>
''' Un'interfaccia del calcolo di Glaser (ClsGlaser.interfacce): la superficie esterna, il confine
''' fra due strati (o il mezzo dello strato bagnato) o la superficie interna. Il mese 1 è ottobre, 12
''' settembre, e si prosegue fino a 120 per l'asciugatura; l'indice 0 è prima del primo mese.
''' </summary>
Public Class ClsInterfaccia
    ''' <summary>Vero se sull'interfaccia c'è condensa in qualche mese.</summary>
    Public bCond As Boolean
    ''' <summary>Condensa formata (+) o evaporata (-) nel mese [kg/m²].</summary>
    Public Gc(120) As Double
    ''' <summary>Condensa accumulata alla fine del mese [kg/m²].</summary>
    Public Ma(120) As Double
    Public MaMax As Double
    ''' <summary>Giorni che servono, nel mese in cui asciuga, per far evaporare la condensa rimasta.</summary>
    Public t1 As Double
    ' Pressione di vapore e di saturazione del mese [Pa] (diagramma di Glaser); posizione nella
    ' sezione contata in strati dall'esterno (1.5 = metà del secondo strato).
    Friend P(120), Ps(120) As Double
    Friend Pos As Double
End Class
