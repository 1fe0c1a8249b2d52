/*
 * Opens OLE DB connections to three SQL Server databases and runs non-query statements on them,
 * with one connection per call. Each Ejecutar method pairs with one opener: EjecutarConsulta with
 * AbrirConexion at its default, EjecutarConsultaLicencias with AbrirConexionAzureAndroid, and
 * EjecutarConsultaComandas with AbrirConexionComandas. The openers return an open connection or
 * null, and the executors turn every failure into false.
 */
using System;
using System.Data.OleDb;
using DisenoTicket;
using Microsoft.VisualBasic;
using UtilidadesNet;

namespace ConexionAndroid
{
	internal static class Principal
	{
		public static OleDbConnection AbrirConexion(int codPrograma = -1)
		{
			OleDbConnection conexion = null;
			string cadenaConexion = "Provider=SQLOLEDB;Server=tcp:db-comandas.example,1433;Database=BDComandas;User ID=usuario_app;Password=<PASSWORD_COMANDAS>;Trusted_Connection=False;Encrypt=True;Connection Timeout=30;";
			// Only codPrograma 1 switches to the second string, the same one
			// AbrirConexionAzureAndroid opens. The default -1 and every other value keep the first
			// string.
			switch (codPrograma)
			{
				case 1:
					{
						cadenaConexion = "Provider=SQLOLEDB;Server=tcp:db-licencias.example,1433;Database=BD2017;User ID=usuario_app;Password=<PASSWORD_LICENCIAS>;Trusted_Connection=False;Encrypt=True;Connection Timeout=30;";
						break;
					}
			}

			try
			{
				conexion = new OleDbConnection(cadenaConexion);
				conexion.Open();
			}
			catch (Exception ex)
			{
				// If building or opening the connection fails, the caller gets null instead of an
				// exception, so it must check before use.
				conexion = null;
			}

			return conexion;
		}

		public static OleDbConnection AbrirConexionAzureAndroid()
		{
			OleDbConnection conexion = null;

			string cadenaConexion = "Provider=SQLOLEDB;Server=tcp:db-licencias.example,1433;Database=BD2017;User ID=usuario_app;Password=<PASSWORD_LICENCIAS>;Trusted_Connection=False;Encrypt=True;Connection Timeout=30;";

			try
			{
				conexion = new OleDbConnection(cadenaConexion);
				conexion.Open();
			}
			catch (Exception ex)
			{
				conexion = null;
			}

			return conexion;

		}

		public static bool EjecutarConsulta(string consulta)
		{
			bool resultado = false;
			try
			{
				OleDbConnection conexion = AbrirConexion();
				// When AbrirConexion returns null, reading State throws, and the empty outer catch
				// turns that into a false result.
				if (conexion.State == System.Data.ConnectionState.Open)
				{
					OleDbCommand commandoConsulta = new OleDbCommand();
					string consult = "";

					consult = consulta;


					commandoConsulta = new OleDbCommand(consult, conexion);
					try
					{
						// The result is true only when at least one row was affected. A statement
						// that ran but touched no rows, such as an UPDATE with no match, gives
						// false.
						if (commandoConsulta.ExecuteNonQuery() > 0)
						{
							resultado = true;
						}
					}
					finally
					{
						commandoConsulta.Dispose();
						conexion.Close();
					}
				}
				// Closing an already closed connection does nothing, so this line only matters
				// when State was not Open.
				conexion.Close();
			}
			catch (Exception ex)
			{
			}
			return resultado;
		}

		public static bool EjecutarConsultaLicencias(string consulta)
		{
			bool resultado = false;
			try
			{
				OleDbConnection conexion = AbrirConexionAzureAndroid();
				// Same flow as EjecutarConsulta, but using the connection from
				// AbrirConexionAzureAndroid.
				if (conexion.State == System.Data.ConnectionState.Open)
				{
					OleDbCommand commandoConsulta = new OleDbCommand();
					string consult = "";

					consult = consulta;


					commandoConsulta = new OleDbCommand(consult, conexion);
					try
					{
						if (commandoConsulta.ExecuteNonQuery() > 0)
						{
							resultado = true;
						}
					}
					finally
					{
						commandoConsulta.Dispose();
						conexion.Close();
					}
				}
				conexion.Close();
			}
			catch (Exception ex)
			{
			}
			return resultado;
		}
		public static OleDbConnection AbrirConexionComandas()
		{
			OleDbConnection conexion = null;

			string cadenaConexion = "Provider=SQLOLEDB;Server=tcp:db-comandas-nuevo.example,1433;Initial Catalog=2020BDcomandas;Persist Security Info=False;User ID=<USUARIO_COMANDAS>;Password=<PASSWORD_COMANDAS_NUEVO>;MultipleActiveResultSets=False;Encrypt=True;TrustServerCertificate=False;Connection Timeout=30;";

			try
			{
				conexion = new OleDbConnection(cadenaConexion);
				conexion.Open();
			}
			catch (Exception ex)
			{
				conexion = null;
			}

			return conexion;
		}
		public static bool EjecutarConsultaComandas(string consulta)
		{
			bool resultado = false;
			try
			{
				// Same flow again, using AbrirConexionComandas. A null connection or a failing
				// statement both end as false.
				OleDbConnection conexion = AbrirConexionComandas();
				if (conexion.State == System.Data.ConnectionState.Open)
				{
					OleDbCommand commandoConsulta = new OleDbCommand();
					string consult = "";

					consult = consulta;


					commandoConsulta = new OleDbCommand(consult, conexion);
					try
					{
						if (commandoConsulta.ExecuteNonQuery() > 0)
						{
							resultado = true;
						}
					}
					finally
					{
						commandoConsulta.Dispose();
						conexion.Close();
					}
				}
				conexion.Close();
			}
			catch (Exception ex)
			{
			}
			return resultado;
		}
	}
}
