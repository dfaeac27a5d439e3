-- Data for tries with the SQL Server stand-in (--script Prueba.sql), not defaults of the program:
-- one company in the host's list, with its own database, and the user for the first login in the
-- add-on's user table (made as the program's script tbl00001tkC makes it). The program itself
-- makes the company's add-on tables when the company is picked.
CREATE DATABASE Prueba
INSERT INTO Empresas (CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01) VALUES (1, 'Empresa de prueba', 'C:\Compac\Empresas\Prueba', '')
CREATE TABLE [dbo].[tbl00001tk](
	[iduser] [int] IDENTITY(1,1) NOT NULL,
	[nombre] [varchar](255) NULL,
	[clave] [varchar](255) NULL,
	[email] [varchar](255) NULL,
	[paterno] [varchar](255) NULL,
	[Clavec] [varchar](255) NULL,
	[Servsmtp] [varchar](255) NULL,
	[Puerto] [int] NULL,
	[Seguridad] [int] NULL,
	[autoproces] [int] NULL,
	[materno] [varchar](255) NULL,
	[Totalopc] [float] NULL,
	[ClaveEncrip] [varchar](255) NULL,
	[acceso] [int] NULL,
	[Seg] [varchar](255) NULL,
	[Depto_req] [int] NULL
)
INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso) VALUES ('prueba', 'Usuario', 'de prueba', 'prueba', 0)
