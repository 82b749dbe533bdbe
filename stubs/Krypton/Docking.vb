' Stand-in for the ComponentFactory.Krypton Docking library: KryptonDockableNavigator, a navigator
' that the program places like any other.

Namespace ComponentFactory.Krypton.Docking

    Public Class KryptonDockableNavigator
        Inherits ComponentFactory.Krypton.Navigator.KryptonNavigator
    End Class

End Namespace
