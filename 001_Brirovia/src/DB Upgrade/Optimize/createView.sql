-- Brirovia database: views over the sales, purchase, journal and report tables. Read by
-- DB_Upgrade.createView (batches split on GO lines) after createTable.sql. Where the program
-- reads a view by position (SELECT * and GetValue(n) or grid column n), the column order here
-- follows it. A view whose shape changed is dropped first, so a database that runs these scripts
-- again (DB_Upgrade ignores "already exists") gets the new one.
CREATE VIEW [Jual_Head] AS
SELECT h.NoFaktur, h.TglFaktur, h.JTempo, h.Customer, c.Nama, h.Total, h.Discount, h.Bayar, h.Sisa,
       h.Jurnal_ID, h.SalesType, h.Lunas, h.Sisa_Faktur, h.Salesman, h.Kas_ID, h.Disc_Akhir, h.Charge,
       ISNULL(p.Bayar, 0) + ISNULL(r.Nominal, 0) AS Piutang, d.Dokter
FROM JualHead h LEFT JOIN Customer c ON c.Kode = h.Customer
     LEFT JOIN (SELECT ID_Penjualan, SUM(Bayar) AS Bayar FROM Piutang GROUP BY ID_Penjualan) p ON p.ID_Penjualan = h.NoFaktur
     LEFT JOIN (SELECT NoFaktur, SUM(Nominal) AS Nominal FROM ReturJualHead GROUP BY NoFaktur) r ON r.NoFaktur = h.NoFaktur
     LEFT JOIN JualHead_Dokter d ON d.NoFaktur = h.NoFaktur
GO
CREATE VIEW [Jual_Detail] AS
SELECT d.NoFak, d.Idx, d.TglFak, d.KodeBrg, b.Nama, d.HPP, d.Harga, d.Discount, d.Qty, b.Satuan,
       d.SubHPP, d.SubTotal, d.SubDiscount, d.Jenis, d.UserID, d.Lokasi, d.BKP, d.Point_Enabled,
       d.Satuan2, d.Konversi
FROM JualDetail d LEFT JOIN Barang b ON b.Kode = d.KodeBrg
GO
CREATE VIEW [Jual_Head_Detail] AS
SELECT h.NoFaktur, h.TglFaktur, h.Customer, h.SalesType, h.Jurnal_ID, h.Kas_ID, h.Disc_Akhir,
       d.NoFak, d.Idx, d.TglFak, d.Jenis, d.KodeBrg, d.HPP, d.Harga, d.Discount, d.Qty, d.Satuan2,
       d.Konversi, d.SubHPP, d.SubTotal, d.SubDiscount, d.UserID, d.Lokasi, d.BKP, h.Charge, h.Sisa
FROM JualHead h INNER JOIN JualDetail d ON d.NoFak = h.NoFaktur
GO
CREATE VIEW [Jual_Head_HPP] AS
SELECT h.NoFaktur, h.TglFaktur, h.Kas_ID, h.Jurnal_ID, d.Jenis, d.SubHPP AS HPP
FROM JualHead h INNER JOIN JualDetail d ON d.NoFak = h.NoFaktur
GO
CREATE VIEW [Jual_Head_Jasa] AS
SELECT h.NoFaktur, h.TglFaktur, h.Kas_ID, h.Jurnal_ID, d.Jenis, d.SubTotal AS Subtotal, d.SubHPP
FROM JualHead h INNER JOIN JualDetail d ON d.NoFak = h.NoFaktur
GO
CREATE VIEW [Jual_Head_Payment] AS
SELECT h.NoFaktur, h.TglFaktur, h.Kas_ID, h.Jurnal_ID, h.Bayar, h.Charge, h.Sisa, c.Account, c.Nominal
FROM JualHead h LEFT JOIN (SELECT NoFaktur, Bank AS Account, SUM(Nominal) AS Nominal FROM CardDetail GROUP BY NoFaktur, Bank) c
     ON c.NoFaktur = h.NoFaktur
GO
CREATE VIEW [Jual_HeadOrder] AS
SELECT h.NoFaktur, h.TglOrder, h.TglKirim, h.Customer, c.Nama, h.Total, h.Discount, h.Bayar, h.Sisa,
       h.Jurnal_ID, h.SalesType, h.Lunas, h.Terkirim, h.Salesman
FROM JualHeadOrder h LEFT JOIN Customer c ON c.Kode = h.Customer
GO
CREATE VIEW [Jual_DetailOrder] AS
SELECT d.NoFak, d.Idx, d.TglFak, d.KodeBrg, b.Nama, d.HPP, d.Harga, d.Discount, d.Qty, b.Satuan,
       d.SubHPP, d.SubTotal, d.SubDiscount, d.Jenis, d.UserID, d.Lokasi, d.BKP
FROM JualDetailOrder d LEFT JOIN Barang b ON b.Kode = d.KodeBrg
GO
CREATE VIEW [JualDetailTemp_Q] AS
SELECT t.NoFak, t.Idx, b.Harga, b.Harga * t.Qty AS SubTotal
FROM JualDetailTemp t INNER JOIN Barang b ON b.Kode = t.KodeBrg
GO
CREATE VIEW [JualDetailTemp_QG] AS
SELECT t.NoFak, t.Idx, b.Harga_G AS Harga, b.Harga_G * t.Qty AS SubTotal
FROM JualDetailTemp t INNER JOIN Barang b ON b.Kode = t.KodeBrg
GO
CREATE VIEW [JualDetailTemp_QGS] AS
SELECT t.NoFak, t.Idx, b.Harga_GS AS Harga, b.Harga_GS * t.Qty AS SubTotal
FROM JualDetailTemp t INNER JOIN Barang b ON b.Kode = t.KodeBrg
GO
CREATE VIEW [JualDetailTemp_QDO] AS
SELECT t.NoFak, t.Idx, b.Harga_DO AS Harga, b.Harga_DO * t.Qty AS SubTotal
FROM JualDetailTemp t INNER JOIN Barang b ON b.Kode = t.KodeBrg
GO
CREATE VIEW [JualDetailTemp_QI] AS
SELECT t.NoFak, t.Idx, b.HPP + ISNULL(s.Ongkos_Kerja, 0) AS Harga, (b.HPP + ISNULL(s.Ongkos_Kerja, 0)) * t.Qty AS SubTotal
FROM JualDetailTemp t INNER JOIN Barang b ON b.Kode = t.KodeBrg
     LEFT JOIN Barang_Berat_Satuan s ON s.KodeBrg = t.KodeBrg
GO
-- A line without a promo has Promo_X '0' and QP 0, which the POS reads as "no promo".
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[JualDetailTemp_Q2]') AND type = 'V') DROP VIEW [JualDetailTemp_Q2]
GO
CREATE VIEW [JualDetailTemp_Q2] AS
SELECT t.NoFak, t.Idx, t.TglFak, t.Jenis, t.KodeBrg, t.NamaBrg, t.HPP, t.Harga, t.Discount, t.Qty,
       t.Satuan, t.SubHPP, t.SubTotal, t.SubDiscount, t.UserID, t.Lokasi, t.BKP, t.Point_Enabled,
       t.Satuan2, t.Konversi, ISNULL(p.KP, '0') AS Promo_X, ISNULL(p.Qty, 0) AS QP
FROM JualDetailTemp t LEFT JOIN Promo_X_Head p ON p.Kode = t.KodeBrg
GO
CREATE VIEW [Barang_Berat_Q] AS
SELECT t.NoFak, t.Idx, t.KodeBrg, t.Qty * s.Berat AS Berat
FROM JualDetailTemp t INNER JOIN Barang_Berat_Satuan s ON s.KodeBrg = t.KodeBrg
GO
CREATE VIEW [Barang_Multi_Harga_Q] AS
SELECT m.Kode, m.Qty_Min, m.Harga, m.Harga_Gab, m.Margin, m.Keterangan, m.Barcode, b.HPP, b.Nama, b.Satuan
FROM Barang_Multi_Harga m LEFT JOIN Barang b ON b.Kode = m.Kode
GO
CREATE VIEW [History_Detail] AS
SELECT NoFak, Idx, TglFak, Jam, Customer, KodeBrg, NamaBrg, Harga, Discount, Qty, UserID,
       (Harga - Discount) * Qty AS [Grand Total]
FROM History
GO
-- Purchase_List and Purchase read it by position: Hutang 10, Sisa_Faktur 11, Jurnal_ID 12, Lunas 13.
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Beli_Head]') AND type = 'V') DROP VIEW [Beli_Head]
GO
CREATE VIEW [Beli_Head] AS
SELECT h.NoFaktur, h.TglFaktur, h.JTempo, h.Supplier, s.Nama, h.Total, h.Discount, h.Disc_Akhir,
       h.Bayar, h.Sisa, ISNULL(p.Bayar, 0) + ISNULL(r.Nominal, 0) AS Hutang, h.Sisa_Faktur, h.Jurnal_ID,
       h.Lunas, h.PPN, h.Kas_ID
FROM BeliHead h LEFT JOIN Supplier s ON s.Kode = h.Supplier
     LEFT JOIN (SELECT Beli_ID, SUM(Bayar) AS Bayar FROM Hutang GROUP BY Beli_ID) p ON p.Beli_ID = h.NoFaktur
     LEFT JOIN (SELECT NoFaktur, SUM(Nominal) AS Nominal FROM ReturBeliHead GROUP BY NoFaktur) r ON r.NoFaktur = h.NoFaktur
GO
CREATE VIEW [Beli_Detail] AS
SELECT d.NoFak, d.Idx, d.TglFak, d.KodeBrg, b.Nama, d.HPP, d.Discount, d.Qty, b.Satuan, d.SubTotal,
       d.SubDiscount, d.UserID, d.Lokasi
FROM BeliDetail d LEFT JOIN Barang b ON b.Kode = d.KodeBrg
GO
CREATE VIEW [Beli_Head_Detail] AS
SELECT h.NoFaktur, h.TglFaktur, h.Supplier, h.Bayar, h.Kas_ID, h.Jurnal_ID, d.NoFak, d.Idx, d.KodeBrg,
       d.HPP, d.Qty, d.SubTotal, d.SubDiscount, d.UserID, d.Lokasi
FROM BeliHead h INNER JOIN BeliDetail d ON d.NoFak = h.NoFaktur
GO
CREATE VIEW [PO_Head] AS
SELECT h.NoFaktur, h.TglFaktur, h.JTempo, h.Supplier, s.Nama, h.Total, h.Discount, h.Disc_Akhir,
       h.Bayar, h.Sisa, h.PPN, h.Kas_ID
FROM POHead h LEFT JOIN Supplier s ON s.Kode = h.Supplier
GO
CREATE VIEW [PO_Detail] AS
SELECT d.NoFak, d.Idx, d.TglFak, d.KodeBrg, b.Nama, d.HPP, d.Discount, d.Qty, b.Satuan, d.SubTotal,
       d.SubDiscount, d.UserID, d.Lokasi, d.Keterangan
FROM PODetail d LEFT JOIN Barang b ON b.Kode = d.KodeBrg
GO
CREATE VIEW [PStock_Detail] AS
SELECT d.NoTrx, d.Idx, d.Tanggal, d.KodeBarang, b.Nama, d.HPP, d.Qty, d.SubTotal, d.UserID, d.Lokasi, d.Point_Used
FROM PStockDetail d LEFT JOIN Barang b ON b.Kode = d.KodeBarang
GO
CREATE VIEW [Stock_Transfer_Q] AS
SELECT t.No_Trx, t.Idx, t.Tanggal, t.KodeBrg, t.NamaBrg, t.Dari, t.Ke, t.Qty, b.Satuan
FROM Stock_Transfer t LEFT JOIN Barang b ON b.Kode = t.KodeBrg
GO
CREATE VIEW [QJurnal_Detail] AS
SELECT d.No_Trx, d.Tanggal, d.Idx, d.KodeAkun, a.NamaAkun, d.Debet, d.Kredit, d.Keterangan, d.Posted
FROM Jurnal_Detail d LEFT JOIN Akun_Daftar a ON a.KodeAkun = d.KodeAkun
GO
-- Balances at the last Tutup Buku: the opening balance plus the lines Tutup Buku archived in Jurnal_Closed
-- (Tutup_Buku_Batal deletes them again). Tutup Buku stores them as the next opening balances.
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Akun_Awal]') AND type = 'V') DROP VIEW [Akun_Awal]
GO
CREATE VIEW [Akun_Awal] AS
SELECT a.CID, a.GID, a.HID, a.KodeAkun, a.NamaAkun, a.Normal_Post,
       CASE WHEN a.Normal_Post = 'Kredit' THEN ISNULL(a.Saldo_Awal, 0) + ISNULL(j.Kredit, 0) - ISNULL(j.Debet, 0)
            ELSE ISNULL(a.Saldo_Awal, 0) + ISNULL(j.Debet, 0) - ISNULL(j.Kredit, 0) END AS Saldo_Awal,
       a.CF, a.MT, a.NR, a.LR, a.PM
FROM Akun_Daftar a LEFT JOIN (SELECT KodeAkun, SUM(Debet) AS Debet, SUM(Kredit) AS Kredit FROM Jurnal_Closed GROUP BY KodeAkun) j
     ON j.KodeAkun = a.KodeAkun
GO
CREATE VIEW [RL_Awal] AS
SELECT KodeAkun, NamaAkun, CASE WHEN Normal_Post = 'Kredit' THEN Saldo_Awal ELSE -Saldo_Awal END AS Saldo_Awal
FROM Akun_Awal WHERE LR = 1
GO
-- The period Report_Form asked for: it fills Jurnal_PI with the unposted lines from Dari to Sampai and Jurnal_PA
-- with those after Sampai. Saldo is the balance at Sampai (Akun_Awal plus the unposted lines up to Sampai),
-- Saldo_Awal the balance before Dari (Saldo less Jurnal_PI).
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[Akun_Periode]') AND type = 'V') DROP VIEW [Akun_Periode]
GO
CREATE VIEW [Akun_Periode] AS
SELECT a.KodeAkun, a.NamaAkun, a.Normal_Post, a.NR, a.LR,
       a.Saldo_Awal + CASE WHEN a.Normal_Post = 'Kredit' THEN -1 ELSE 1 END * ISNULL(j.Akhir - j.Periode, 0) AS Saldo_Awal,
       a.Saldo_Awal + CASE WHEN a.Normal_Post = 'Kredit' THEN -1 ELSE 1 END * ISNULL(j.Akhir, 0) AS Saldo
FROM Akun_Awal a LEFT JOIN (SELECT KodeAkun, SUM(Akhir) AS Akhir, SUM(Periode) AS Periode FROM (
     SELECT KodeAkun, ISNULL(Debet, 0) - ISNULL(Kredit, 0) AS Akhir, 0 AS Periode FROM Jurnal_Detail WHERE Posted = 0
     UNION ALL SELECT KodeAkun, ISNULL(Kredit, 0) - ISNULL(Debet, 0), 0 FROM Jurnal_PA
     UNION ALL SELECT KodeAkun, 0, ISNULL(Debet, 0) - ISNULL(Kredit, 0) FROM Jurnal_PI) m GROUP BY KodeAkun) j
     ON j.KodeAkun = a.KodeAkun
GO
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[rpt_Neraca_Aktiva]') AND type = 'V') DROP VIEW [rpt_Neraca_Aktiva]
GO
CREATE VIEW [rpt_Neraca_Aktiva] AS
SELECT KodeAkun, NamaAkun, Saldo_Awal, Saldo FROM Akun_Periode WHERE NR = 1 AND Normal_Post = 'Debet'
GO
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[rpt_Neraca_Pasiva]') AND type = 'V') DROP VIEW [rpt_Neraca_Pasiva]
GO
CREATE VIEW [rpt_Neraca_Pasiva] AS
SELECT KodeAkun, NamaAkun, Saldo_Awal, Saldo FROM Akun_Periode WHERE NR = 1 AND Normal_Post = 'Kredit'
GO
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[rpt_Neraca_LR]') AND type = 'V') DROP VIEW [rpt_Neraca_LR]
GO
CREATE VIEW [rpt_Neraca_LR] AS
SELECT KodeAkun, NamaAkun,
       CASE WHEN Normal_Post = 'Kredit' THEN Saldo_Awal ELSE -Saldo_Awal END AS Saldo_Awal,
       CASE WHEN Normal_Post = 'Kredit' THEN Saldo ELSE -Saldo END AS Saldo
FROM Akun_Periode WHERE LR = 1
GO
CREATE VIEW [Conected_Account] AS
SELECT 'Kas' AS Akun, s.Kas AS KodeAkun, a.NamaAkun FROM Settings s LEFT JOIN Akun_Daftar a ON a.KodeAkun = s.Kas
UNION ALL SELECT 'Persediaan', s.Persediaan, a.NamaAkun FROM Settings s LEFT JOIN Akun_Daftar a ON a.KodeAkun = s.Persediaan
UNION ALL SELECT 'Piutang', s.Piutang, a.NamaAkun FROM Settings s LEFT JOIN Akun_Daftar a ON a.KodeAkun = s.Piutang
UNION ALL SELECT 'Hutang', s.Hutang, a.NamaAkun FROM Settings s LEFT JOIN Akun_Daftar a ON a.KodeAkun = s.Hutang
UNION ALL SELECT 'Penjualan', s.Penjualan, a.NamaAkun FROM Settings s LEFT JOIN Akun_Daftar a ON a.KodeAkun = s.Penjualan
UNION ALL SELECT 'HPP', s.HPP, a.NamaAkun FROM Settings s LEFT JOIN Akun_Daftar a ON a.KodeAkun = s.HPP
GO
CREATE VIEW [View_1] AS
SELECT d.NoFak AS NoFaktur, SUM(d.SubTotal - d.SubDiscount) AS Total
FROM JualDetail d INNER JOIN JualHead h ON h.NoFaktur = d.NoFak
GROUP BY d.NoFak
GO
CREATE VIEW [PPN_Keluaran_Exported] AS
SELECT h.NoFaktur, h.TglFaktur AS TGL, h.Customer, h.SalesType, d.BKP, d.KodeBrg, d.Qty, d.SubTotal, d.SubDiscount
FROM JualHead h INNER JOIN JualDetail d ON d.NoFak = h.NoFaktur
GO
CREATE VIEW [PPN_Keluaran_FK] AS
SELECT 'FK' AS FK, '01' AS KD_JENIS_TRANSAKSI, '0' AS FG_PENGGANTI, '' AS NOMOR_FAKTUR,
       MONTH(h.TglFaktur) AS MASA_PAJAK, YEAR(h.TglFaktur) AS TAHUN_PAJAK, h.TglFaktur AS TANGGAL_FAKTUR,
       c.NPWP, c.Nama AS NAMA, c.Alamat AS ALAMAT_LENGKAP,
       h.Total - h.Discount - ISNULL(h.Disc_Akhir, 0) AS JUMLAH_DPP,
       (h.Total - h.Discount - ISNULL(h.Disc_Akhir, 0)) * 0.11 AS JUMLAH_PPN, 0 AS JUMLAH_PPNBM,
       '' AS ID_KETERANGAN_TAMBAHAN, 0 AS FG_UANG_MUKA, 0 AS UANG_MUKA_DPP, 0 AS UANG_MUKA_PPN,
       0 AS UANG_MUKA_PPNBM, h.NoFaktur AS REFERENSI, '' AS KODE_DOKUMEN_PENDUKUNG, h.Customer,
       h.NoFaktur, 'LT' AS LT, c.NPWP AS NPWP_LT, c.Nama AS NAMA_LT, c.Alamat AS JALAN, '' AS BLOK,
       '' AS NOMOR, '' AS RT, '' AS RW, '' AS KECAMATAN, '' AS KELURAHAN, c.Region AS KABUPATEN,
       '' AS PROPINSI, '' AS KODE_POS, c.Telepon AS NOMOR_TELEPON, '' AS LT_15, '' AS LT_16, '' AS LT_17,
       h.TglFaktur
FROM JualHead h LEFT JOIN Customer c ON c.Kode = h.Customer
GO
CREATE VIEW [PPN_Keluaran_OF] AS
SELECT 'OF' AS [OF], d.KodeBrg AS KODE_OBJEK, b.Nama AS NAMA, d.Harga AS HARGA_SATUAN, d.Qty AS JUMLAH_BARANG,
       d.SubTotal AS HARGA_TOTAL, d.SubDiscount AS DISKON, d.SubTotal - d.SubDiscount AS DPP,
       (d.SubTotal - d.SubDiscount) * 0.11 AS PPN, 0 AS TARIF_PPNBM, 0 AS PPNBM, d.NoFak
FROM JualDetail d LEFT JOIN Barang b ON b.Kode = d.KodeBrg
WHERE d.BKP = 1
GO
CREATE VIEW [PPN_LT] AS
SELECT 'LT' AS LT, NPWP, Nama AS NAMA, Alamat AS JALAN, '' AS BLOK, '' AS NOMOR, '' AS RT, '' AS RW,
       '' AS KECAMATAN, '' AS KELURAHAN, Region AS KABUPATEN, '' AS PROPINSI, '' AS KODE_POS, Telepon AS NOMOR_TELEPON
FROM Customer WHERE Kode <> '000'
GO
CREATE VIEW [PPN_Masukan_CSV] AS
SELECT 'FM' AS FM, '01' AS KD_JENIS_TRANSAKSI, '0' AS FG_PENGGANTI, h.NoFaktur AS NOMOR_FAKTUR,
       MONTH(h.TglFaktur) AS MASA_PAJAK, YEAR(h.TglFaktur) AS TAHUN_PAJAK, h.TglFaktur AS TANGGAL_FAKTUR,
       '' AS NPWP, s.Nama, s.Alamat AS ALAMAT_LENGKAP,
       h.Total - h.Discount - ISNULL(h.Disc_Akhir, 0) AS JUMLAH_DPP,
       (h.Total - h.Discount - ISNULL(h.Disc_Akhir, 0)) * 0.11 AS JUMLAH_PPN, 0 AS JUMLAH_PPNBM,
       1 AS IS_CREDITABLE, h.TglFaktur
FROM BeliHead h LEFT JOIN Supplier s ON s.Kode = h.Supplier
WHERE h.PPN IS NOT NULL AND h.PPN <> 'Non PPN'
GO
-- Views the reports' record selection formulas name (R_Sales_Supplier, R_Sales_Order,
-- R_Transfer_Stock, R_PPN_Keluaran, R_PPN_Masukan).
CREATE VIEW [Jual_Detail_Consigment] AS
SELECT d.NoFak, d.Idx, d.TglFak, d.KodeBrg, b.Nama, b.Satuan, d.HPP, d.Harga, d.Discount, d.Qty,
       d.SubHPP, d.SubTotal, d.SubDiscount, d.Lokasi, b.Consignor
FROM JualDetail d INNER JOIN Barang b ON b.Kode = d.KodeBrg
GO
CREATE VIEW [Jual_Head_Detail_Order] AS
SELECT h.NoFaktur, h.TglOrder, h.TglKirim, h.Customer, c.Nama, h.Total, h.Discount, h.Bayar, h.Sisa,
       h.Terkirim, h.Salesman, d.Idx, d.KodeBrg, b.Nama AS NamaBrg, b.Satuan, d.Harga, d.Qty,
       d.SubTotal, d.SubDiscount, d.Lokasi
FROM JualHeadOrder h INNER JOIN JualDetailOrder d ON d.NoFak = h.NoFaktur
     LEFT JOIN Customer c ON c.Kode = h.Customer
     LEFT JOIN Barang b ON b.Kode = d.KodeBrg
GO
CREATE VIEW [Transfer_Stock] AS
SELECT t.No_Trx, t.Idx, t.Tanggal, t.KodeBrg, t.NamaBrg, b.Satuan, t.Dari, t.Ke, t.Qty
FROM Stock_Transfer t LEFT JOIN Barang b ON b.Kode = t.KodeBrg
GO
CREATE VIEW [PPN_Keluaran] AS
SELECT h.NoFaktur, h.TglFaktur, h.Customer, c.Nama, c.NPWP, d.KodeBrg, b.Nama AS NamaBrg, d.Qty, d.Harga,
       d.SubTotal, d.SubDiscount, d.SubTotal - d.SubDiscount AS DPP, (d.SubTotal - d.SubDiscount) * 0.11 AS PPN
FROM JualHead h INNER JOIN JualDetail d ON d.NoFak = h.NoFaktur
     LEFT JOIN Customer c ON c.Kode = h.Customer
     LEFT JOIN Barang b ON b.Kode = d.KodeBrg
WHERE d.BKP = 1
GO
CREATE VIEW [PPN_Masukan] AS
SELECT h.NoFaktur, h.TglFaktur, h.Supplier, s.Nama, h.PPN AS Jenis_PPN, h.Total, h.Discount, h.Disc_Akhir,
       h.Total - h.Discount - ISNULL(h.Disc_Akhir, 0) AS DPP,
       (h.Total - h.Discount - ISNULL(h.Disc_Akhir, 0)) * 0.11 AS PPN
FROM BeliHead h LEFT JOIN Supplier s ON s.Kode = h.Supplier
WHERE h.PPN IS NOT NULL AND h.PPN <> 'Non PPN'
GO
-- Stock movements, signed (+ in, - out), with their date (NULL = opening stock). Stock.sql sums
-- them into the stock views.
CREATE VIEW [Stock_Mutasi] AS
SELECT KodeBrg AS Kode, Lokasi, CAST(NULL AS datetime) AS Tanggal, 'Awal' AS Tipe, Stock_A AS Qty FROM Stock_Awal
UNION ALL SELECT KodeBrg, Lokasi, TglFak, 'Beli', Qty FROM BeliDetail
UNION ALL SELECT KodeBrg, Lokasi, TglFak, 'Jual', -Qty FROM JualDetail
UNION ALL SELECT KodeBrg, Lokasi, Tanggal, 'Retur_Jual', Qty FROM ReturJual
UNION ALL SELECT KodeBrg, Lokasi, Tanggal, 'Retur_Beli', -Qty FROM ReturBeli
UNION ALL SELECT KodeBarang, Lokasi, Tanggal, 'Penggunaan', -Qty FROM PStockDetail
UNION ALL SELECT KodeBrg, Dari, Tanggal, 'Transfer_Out', -Qty FROM Stock_Transfer
UNION ALL SELECT KodeBrg, Ke, Tanggal, 'Transfer_In', Qty FROM Stock_Transfer
UNION ALL SELECT KodeBrg, Lokasi, Tanggal, 'Pecah_Stock', Qty FROM PecahStock
UNION ALL SELECT KodeBrg, Lokasi, Tanggal, 'Penyesuaian', Selisih FROM AturStock
GO
-- Movements split into opening stock and in-period columns for the period in Stock_Periode
-- (R_Dead_Stock writes Dari and Sampai). Outgoing columns are positive quantities.
CREATE VIEW [Lokasi_Stock_Periodic] AS
SELECT b.Kode, m.Lokasi, b.Jenis, b.Nama, b.Satuan,
       SUM(CASE WHEN m.Tanggal IS NULL OR m.Tanggal < p.Dari THEN m.Qty ELSE 0 END) AS Awal,
       SUM(CASE WHEN m.Tipe = 'Beli' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN m.Qty ELSE 0 END) AS Beli,
       SUM(CASE WHEN m.Tipe = 'Jual' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN -m.Qty ELSE 0 END) AS Jual,
       SUM(CASE WHEN m.Tipe = 'Retur_Jual' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN m.Qty ELSE 0 END) AS Retur_Jual,
       SUM(CASE WHEN m.Tipe = 'Retur_Beli' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN -m.Qty ELSE 0 END) AS Retur_Beli,
       SUM(CASE WHEN m.Tipe = 'Penggunaan' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN -m.Qty ELSE 0 END) AS Penggunaan,
       SUM(CASE WHEN m.Tipe = 'Transfer_Out' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN -m.Qty ELSE 0 END) AS Transfer_Out,
       SUM(CASE WHEN m.Tipe = 'Transfer_In' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN m.Qty ELSE 0 END) AS Transfer_In,
       SUM(CASE WHEN m.Tipe = 'Pecah_Stock' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN m.Qty ELSE 0 END) AS Pecah_Stock,
       SUM(CASE WHEN m.Tipe = 'Penyesuaian' AND m.Tanggal >= p.Dari AND m.Tanggal <= p.Sampai THEN m.Qty ELSE 0 END) AS Penyesuaian,
       SUM(CASE WHEN m.Tanggal IS NULL OR m.Tanggal <= p.Sampai THEN m.Qty ELSE 0 END) AS Stock
FROM Barang b INNER JOIN Stock_Mutasi m ON m.Kode = b.Kode
     CROSS JOIN Stock_Periode p
GROUP BY b.Kode, m.Lokasi, b.Jenis, b.Nama, b.Satuan
GO
