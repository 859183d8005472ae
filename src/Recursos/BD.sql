CREATE TABLE Equipos (Codigo INTEGER PRIMARY KEY, DiscoDuro TEXT, Procesador TEXT);
CREATE TABLE Configuracion (IDCONFIGURACION INTEGER PRIMARY KEY, campo TEXT, VALORENTERO INTEGER, Sql TEXT);
CREATE TABLE PROVEEDORES (CODCLIENTE INTEGER PRIMARY KEY, TRATAMIENTO TEXT, Cuenta TEXT, Proveedor TEXT,
  Direccion TEXT, CP TEXT, Telefono TEXT, Fax TEXT, Contacto TEXT, NIF TEXT, Poblacion TEXT, Provincia TEXT, Pais TEXT,
  Email TEXT, FormaPago TEXT, Impuesto TEXT, RecargoEquivalencia TEXT, DiasPago TEXT, Vencimiento1 TEXT, Vencimiento2 TEXT,
  Vencimiento3 TEXT, Banco TEXT, Cuenta1 TEXT, Cuenta2 TEXT, Cuenta3 TEXT, Cuenta4 TEXT, CuentaBancaria TEXT,
  Transporte TEXT, Observaciones TEXT, URL TEXT, Descuento TEXT, Portes TEXT, Foto TEXT, Color TEXT,
  Borrado INTEGER DEFAULT 0);
CREATE TABLE Restricciones (Formulario TEXT, Modificar INTEGER);
CREATE TABLE Traducciones (Texto TEXT, Traduccion TEXT);
CREATE TABLE ObservProveedores (CodProveedor INTEGER, NumObservacion INTEGER);
