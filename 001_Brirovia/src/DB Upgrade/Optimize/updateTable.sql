-- Brirovia database: changes to existing tables. Read by DB_Upgrade.updateTable: one statement per
-- line, lines starting with -- are skipped, and errors that say "already" (the change is already
-- there) are ignored, so each line can run again.
CREATE INDEX [IX_Jual_Stock] ON [JualDetail] ([KodeBrg], [Lokasi])
CREATE INDEX [IX_JualDetail_NoFak] ON [JualDetail] ([NoFak])
CREATE INDEX [IX_BeliDetail_NoFak] ON [BeliDetail] ([NoFak])
CREATE INDEX [IX_Jurnal_Detail_KodeAkun] ON [Jurnal_Detail] ([KodeAkun])
