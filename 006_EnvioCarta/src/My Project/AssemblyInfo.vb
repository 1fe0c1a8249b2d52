' Las pruebas de la parte (tests/EnvioCarta.Tests) manejan los controles de sus ventanas, que son Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("EnvioCarta.Tests")>
