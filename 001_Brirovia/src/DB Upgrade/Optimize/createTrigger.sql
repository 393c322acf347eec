-- Brirovia database: triggers. Read by DB_Upgrade.createTrigger (batches split on GO lines) after
-- createView.sql. Lokasi_Stock_Periodic is a view computed from the stock movements; deleting an
-- item (Find_Barang) also sends DELETE FROM Lokasi_Stock_Periodic WHERE Kode=@Kode, which the view
-- takes here without error: its rows go away with the item's movements.
CREATE TRIGGER [Lokasi_Stock_Periodic_Delete] ON [Lokasi_Stock_Periodic] INSTEAD OF DELETE AS
SET NOCOUNT ON
GO
-- An item deleted from Barang (Barang > Hapus, Find_Barang, R_Dead_Stock, clearing inactive items) is
-- kept in Barang_Deleted, which the Barang_Deleted form lists; "Bersihkan Entri Duplikat" copies its
-- rows there itself, so a code already kept is not copied again. Saving the item in Barang again (a
-- restore from Barang_Deleted) takes it out of the list.
CREATE TRIGGER [Barang_Delete] ON [Barang] AFTER DELETE AS
INSERT INTO Barang_Deleted SELECT * FROM deleted d WHERE NOT EXISTS (SELECT * FROM Barang_Deleted x WHERE x.Kode = d.Kode)
GO
CREATE TRIGGER [Barang_Restore] ON [Barang] AFTER INSERT AS
DELETE FROM Barang_Deleted WHERE Kode IN (SELECT Kode FROM inserted)
GO
-- A sale's lines carry its salesman (JualDetail.Salesman, which R_Sales_Salesman's detail report
-- selects on). The forms save the head before its lines, so each line takes it from the head.
CREATE TRIGGER [JualDetail_Salesman] ON [JualDetail] AFTER INSERT AS
UPDATE JualDetail SET Salesman = (SELECT h.Salesman FROM JualHead h WHERE h.NoFaktur = JualDetail.NoFak)
WHERE NoFak IN (SELECT NoFak FROM inserted)
GO
