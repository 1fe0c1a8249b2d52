' Las pruebas de la caja (tests/CajaTextil.Tests) leen el estado compartido de la caja (Billing.GlobalState); la caja de
' estética (020) abre las ventanas de 059 (opciones, abono, última venta) y les da antes ese estado.
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("CajaTextil.Tests")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Caja")>
