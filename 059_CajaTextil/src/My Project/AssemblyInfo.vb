' Las pruebas de la caja (tests/CajaTextil.Tests) leen el estado compartido de la caja (Billing.GlobalState).
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("CajaTextil.Tests")>
