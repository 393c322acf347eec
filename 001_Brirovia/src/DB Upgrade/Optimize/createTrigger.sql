-- Brirovia database: triggers. Read by DB_Upgrade.createTrigger (batches split on GO lines) after
-- createView.sql. Lokasi_Stock_Periodic is a view computed from the stock movements; deleting an
-- item (Find_Barang) also sends DELETE FROM Lokasi_Stock_Periodic WHERE Kode=@Kode, which the view
-- takes here without error: its rows go away with the item's movements.
CREATE TRIGGER [Lokasi_Stock_Periodic_Delete] ON [Lokasi_Stock_Periodic] INSTEAD OF DELETE AS
SET NOCOUNT ON
GO
