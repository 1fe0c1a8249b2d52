' Las pruebas de la parte (tests/ServicioCorreos.Tests) manejan los controles de sus ventanas, que son Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("ServicioCorreos.Tests")>
