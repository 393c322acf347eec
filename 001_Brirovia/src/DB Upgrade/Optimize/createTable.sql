-- Brirovia database: tables. Read by DB_Upgrade.createTable (batches split on GO lines) when
-- DB_Ver is 21.27 or lower, i.e. on a new database. Column orders follow the INSERTs without a
-- column list and the reads by position in the program.
CREATE TABLE [Ver] (
    [DB_Ver] nvarchar(50) NULL
)
GO

CREATE TABLE [System] (
    [NamaPerusahaan] nvarchar(100) NULL,
    [NPWP] nvarchar(50) NULL,
    [Deskripsi] nvarchar(255) NULL,
    [Alamat] nvarchar(255) NULL,
    [Tlp] nvarchar(50) NULL,
    [Promo] nvarchar(255) NULL,
    [Reset_Faktur] nvarchar(50) NULL,
    [ServerPulsaKodeAgen] nvarchar(50) NULL,
    [ServerPulsaKodeAkses] nvarchar(50) NULL
)
GO

CREATE TABLE [Users] (
    [User_ID] nvarchar(50) NOT NULL,
    [UserName] nvarchar(50) NULL,
    [Password] nvarchar(50) NULL,
    [Level] nvarchar(50) NULL,
    [isSales] bit NULL,
    [IDKomputer] nvarchar(50) NULL,
    [DefaultKas] nvarchar(50) NULL,
    [Salesman] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [AndroidAdm] nvarchar(50) NULL
)
GO

CREATE TABLE [Hak_Akses] (
    [Level] nvarchar(50) NOT NULL,
    [Editing] bit NULL,
    [Barang] bit NULL,
    [Jenis] bit NULL,
    [Customer] bit NULL,
    [Supplier] bit NULL,
    [Salesman] bit NULL,
    [Lokasi] bit NULL,
    [Users] bit NULL,
    [HakAkses] bit NULL,
    [Perusahaan] bit NULL,
    [PenjualanPOS] bit NULL,
    [PenjualanFaktur] bit NULL,
    [SalesOrder] bit NULL,
    [Pembelian] bit NULL,
    [PecahStock] bit NULL,
    [Transfer] bit NULL,
    [ReturJual] bit NULL,
    [ReturBeli] bit NULL,
    [Piutang] bit NULL,
    [Hutang] bit NULL,
    [Penggunaan] bit NULL,
    [Penyesuaian] bit NULL,
    [JUM] bit NULL,
    [BKM] bit NULL,
    [BKK] bit NULL,
    [LKPenjualan] bit NULL,
    [LKKasHarian] bit NULL,
    [LKas] bit NULL,
    [LPenjualan] bit NULL,
    [LPembelian] bit NULL,
    [LPiutang] bit NULL,
    [LHutang] bit NULL,
    [LReturJual] bit NULL,
    [LReturBeli] bit NULL,
    [LPenyesuaian] bit NULL,
    [LLRByHPP] bit NULL,
    [LCustomer] bit NULL,
    [LSupplier] bit NULL,
    [LStock] bit NULL,
    [LStock_Periodic] bit NULL,
    [LStockKonsinyasi] bit NULL,
    [LStockKritis] bit NULL,
    [LAKas] bit NULL,
    [LAJUM] bit NULL,
    [LABB] bit NULL,
    [LAKeuangan] bit NULL,
    [Pencarian] bit NULL,
    [AccountList] bit NULL,
    [SaldoAwal] bit NULL,
    [AutoJurnal] bit NULL,
    [TutupBuku] bit NULL,
    [BatalTutupBuku] bit NULL,
    [Setting] bit NULL,
    [ServerSetting] bit NULL,
    [Maintenance] bit NULL,
    [Manual_Price] bit NULL
)
GO

CREATE TABLE [Settings] (
    [Kas] nvarchar(50) NULL,
    [Persediaan] nvarchar(50) NULL,
    [Piutang] nvarchar(50) NULL,
    [Hutang] nvarchar(50) NULL,
    [Penjualan] nvarchar(50) NULL,
    [HPP] nvarchar(50) NULL,
    [By_Disc] nvarchar(50) NULL,
    [Pnd_Disc] nvarchar(50) NULL,
    [By_Retur] nvarchar(50) NULL,
    [Pnd_HPP] nvarchar(50) NULL,
    [By_HPP] nvarchar(50) NULL,
    [Pnd_Stok] nvarchar(50) NULL,
    [By_Stok] nvarchar(50) NULL,
    [Laba_Ditahan] nvarchar(50) NULL,
    [SP] nvarchar(50) NULL,
    [SW] nvarchar(50) NULL,
    [SS] nvarchar(50) NULL,
    [Penjualan_Jasa] nvarchar(50) NULL,
    [Penggunaan_Stock] nvarchar(50) NULL,
    [Auto_Jurnal] bit NULL,
    [HPP_Jasa] nvarchar(50) NULL,
    [Persediaan_Jasa] nvarchar(50) NULL,
    [BGIn] nvarchar(50) NULL,
    [BGOut] nvarchar(50) NULL,
    [BGAdm] nvarchar(50) NULL,
    [Komisi] nvarchar(50) NULL,
    [Hutang_PPN] nvarchar(50) NULL
)
GO

CREATE TABLE [My_Setting] (
    [Pembulatan] decimal(18, 2) NULL,
    [Point_Conversion] decimal(18, 2) NULL,
    [Perpanjang_Member] nvarchar(50) NULL,
    [Lock_Date] datetime NULL,
    [Lock_Password] nvarchar(50) NULL
)
GO

CREATE TABLE [Lokasi] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL
)
GO

CREATE TABLE [Jenis] (
    [KodeJenis] int NULL,
    [NamaJenis] nvarchar(100) NULL
)
GO

CREATE TABLE [Jenis_Temp] (
    [KodeJenis] int NULL,
    [NamaJenis] nvarchar(100) NULL
)
GO

CREATE TABLE [Salesman] (
    [Salesman] nvarchar(50) NOT NULL,
    [Target] decimal(18, 2) NULL
)
GO

CREATE TABLE [Divisi] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL
)
GO

CREATE TABLE [Project] (
    [Kode] nvarchar(50) NOT NULL,
    [Divisi] nvarchar(50) NULL,
    [Nama_Proyek] nvarchar(100) NULL,
    [Nilai_Proyek] decimal(18, 2) NULL,
    [Selesai] bit NULL
)
GO

CREATE TABLE [Dokter] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Alamat] nvarchar(255) NULL,
    [Telepon] nvarchar(50) NULL
)
GO

CREATE TABLE [Akun_Category] (
    [ID] int NULL,
    [CategoryName] nvarchar(100) NULL
)
GO

CREATE TABLE [Akun_Group] (
    [CID] int NULL,
    [GID] int NULL,
    [GroupName] nvarchar(100) NULL
)
GO

CREATE TABLE [Akun_Header] (
    [CID] int NULL,
    [GID] int NULL,
    [HID] int NULL,
    [Header_Name] nvarchar(100) NULL
)
GO

CREATE TABLE [Akun_Daftar] (
    [CID] int NULL,
    [GID] int NULL,
    [HID] int NULL,
    [KodeAkun] nvarchar(50) NOT NULL,
    [NamaAkun] nvarchar(100) NULL,
    [Normal_Post] nvarchar(50) NULL,
    [Saldo_Awal] decimal(18, 2) NULL,
    [CF] bit NULL,
    [MT] bit NULL,
    [NR] bit NULL,
    [LR] bit NULL,
    [PM] bit NULL
)
GO

CREATE TABLE [Akun_Awal_Closed] (
    [CID] int NULL,
    [GID] int NULL,
    [HID] int NULL,
    [KodeAkun] nvarchar(50) NOT NULL,
    [NamaAkun] nvarchar(100) NULL,
    [Normal_Post] nvarchar(50) NULL,
    [Saldo_Awal] decimal(18, 2) NULL,
    [CF] bit NULL,
    [MT] bit NULL,
    [NR] bit NULL,
    [LR] bit NULL,
    [PM] bit NULL
)
GO

CREATE TABLE [Customer] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Alamat] nvarchar(255) NULL,
    [Region] nvarchar(50) NULL,
    [Telepon] nvarchar(50) NULL,
    [SaldoAwal] decimal(18, 2) NULL,
    [Grosir] bit NULL,
    [TipeHarga] nvarchar(50) NULL,
    [NPWP] nvarchar(50) NULL,
    [Limit] decimal(18, 2) NULL
)
GO

CREATE TABLE [Customer_Extended] (
    [Kode] nvarchar(50) NOT NULL,
    [CP] nvarchar(100) NULL,
    [email] nvarchar(100) NULL,
    [KodePos] nvarchar(50) NULL,
    [Kelurahan] nvarchar(100) NULL,
    [Kecamatan] nvarchar(100) NULL,
    [Kab_Kota] nvarchar(100) NULL,
    [Provinsi] nvarchar(100) NULL,
    [KTP] nvarchar(50) NULL
)
GO

CREATE TABLE [Customer_MultiPayment] (
    [Kode] nvarchar(50) NULL,
    [Nama] nvarchar(100) NULL,
    [Alamat] nvarchar(255) NULL,
    [Saldo_Awal] decimal(18, 2) NULL,
    [Belanja] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Piutang] decimal(18, 2) NULL,
    [Tagihan] decimal(18, 2) NULL,
    [Potongan] decimal(18, 2) NULL,
    [Dari] datetime NULL,
    [Sampai] datetime NULL,
    [Paid] bit NULL,
    [Kupon] decimal(18, 2) NULL,
    [No_Trx] nvarchar(50) NULL,
    [Saldo] decimal(18, 2) NULL
)
GO

CREATE TABLE [Point] (
    [Kode] nvarchar(50) NOT NULL,
    [Joined] datetime NULL,
    [Expired] datetime NULL,
    [Conversion] decimal(18, 2) NULL,
    [Point] decimal(18, 2) NULL
)
GO

CREATE TABLE [Member] (
    [Kode] nvarchar(50) NOT NULL,
    [Barcode] varbinary(max) NULL,
    [Member] varbinary(max) NULL
)
GO

CREATE TABLE [Supplier] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Alamat] nvarchar(255) NULL,
    [Telepon] nvarchar(50) NULL,
    [SaldoAwal] decimal(18, 2) NULL,
    [Margin] decimal(18, 2) NULL,
    [CP] nvarchar(100) NULL,
    [Notes] nvarchar(255) NULL
)
GO

CREATE TABLE [Barang] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Jenis] int NULL,
    [Satuan] nvarchar(50) NULL,
    [Satuan_G] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga_G] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Stock_A] decimal(18, 2) NULL,
    [Disc] decimal(18, 2) NULL,
    [Status] bit NULL,
    [Stock_Minimum] decimal(18, 2) NULL,
    [Consignor] nvarchar(50) NULL,
    [Stocked] bit NULL,
    [BKP] bit NULL,
    [Gambar] nvarchar(255) NULL,
    [Harga_GS] decimal(18, 2) NULL,
    [Point_Enabled] bit NULL,
    [Harga_DO] decimal(18, 2) NULL,
    CONSTRAINT [PK_Barang] PRIMARY KEY ([Kode])
)
GO

CREATE TABLE [Barang_Temp] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Jenis] int NULL,
    [Satuan] nvarchar(50) NULL,
    [Satuan_G] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga_G] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Stock_A] decimal(18, 2) NULL,
    [Disc] decimal(18, 2) NULL,
    [Status] bit NULL,
    [Stock_Minimum] decimal(18, 2) NULL,
    [Consignor] nvarchar(50) NULL,
    [Stocked] bit NULL,
    [BKP] bit NULL,
    [Gambar] nvarchar(255) NULL,
    [Harga_GS] decimal(18, 2) NULL,
    [Point_Enabled] bit NULL,
    [Harga_DO] decimal(18, 2) NULL
)
GO

CREATE TABLE [Barang_Deleted] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Jenis] int NULL,
    [Satuan] nvarchar(50) NULL,
    [Satuan_G] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga_G] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Stock_A] decimal(18, 2) NULL,
    [Disc] decimal(18, 2) NULL,
    [Status] bit NULL,
    [Stock_Minimum] decimal(18, 2) NULL,
    [Consignor] nvarchar(50) NULL,
    [Stocked] bit NULL,
    [BKP] bit NULL,
    [Gambar] nvarchar(255) NULL,
    [Harga_GS] decimal(18, 2) NULL,
    [Point_Enabled] bit NULL,
    [Harga_DO] decimal(18, 2) NULL
)
GO

CREATE TABLE [Barang_Duplicate] (
    [Kode] nvarchar(50) NULL,
    [Cnt] int NULL
)
GO

CREATE TABLE [Barang_Keterangan] (
    [Kode] nvarchar(50) NOT NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [Barang_Komisi] (
    [KodeBrg] nvarchar(50) NOT NULL,
    [Komisi] decimal(18, 2) NULL
)
GO

CREATE TABLE [Barang_Berat_Satuan] (
    [KodeBrg] nvarchar(50) NOT NULL,
    [Berat] decimal(18, 2) NULL,
    [Ongkos_Kerja] decimal(18, 2) NULL
)
GO

CREATE TABLE [Barang_Multi_Harga] (
    [Kode] nvarchar(50) NOT NULL,
    [Qty_Min] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Harga_Gab] decimal(18, 2) NULL,
    [Margin] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Barcode] nvarchar(50) NULL
)
GO

CREATE TABLE [Barang_Multi_Range] (
    [Kode] nvarchar(50) NOT NULL,
    [Satuan] nvarchar(50) NULL,
    [Qty_Min] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL
)
GO

CREATE TABLE [Barang_Point] (
    [Kode] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Jenis] int NULL,
    [Satuan] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Harga_Point] decimal(18, 2) NULL
)
GO

CREATE TABLE [Barang_Stock_Max] (
    [KodeBrg] nvarchar(50) NOT NULL,
    [Maksimum] decimal(18, 2) NULL
)
GO

CREATE TABLE [CSP] (
    [CSP] nvarchar(50) NULL,
    [Customer] nvarchar(50) NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [Harga] decimal(18, 2) NULL
)
GO

CREATE TABLE [Promo_X_Head] (
    [KP] nvarchar(50) NULL,
    [Kode] nvarchar(50) NULL,
    [Nama] nvarchar(100) NULL,
    [Qty] decimal(18, 2) NULL
)
GO

CREATE TABLE [Promo_X_Free] (
    [KP] nvarchar(50) NULL,
    [Kode_Head] nvarchar(50) NULL,
    [Kode] nvarchar(50) NULL,
    [Nama] nvarchar(100) NULL,
    [Qty] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL
)
GO

CREATE TABLE [Stock_Awal] (
    [KodeBrg] nvarchar(50) NOT NULL,
    [Lokasi] nvarchar(50) NULL,
    [Stock_A] decimal(18, 2) NULL
)
GO

CREATE TABLE [Stock_A] (
    [KodeBrg] nvarchar(50) NOT NULL,
    [Lokasi] nvarchar(50) NULL,
    [Stock_A] decimal(18, 2) NULL
)
GO

CREATE TABLE [Stock_Periode] (
    [Dari] datetime NULL,
    [Sampai] datetime NULL
)
GO

CREATE TABLE [History_HPP] (
    [Tanggal] datetime NULL,
    [Supplier] nvarchar(100) NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [HPP] decimal(18, 2) NULL
)
GO

CREATE TABLE [JualHead] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [JTempo] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [SalesType] nvarchar(50) NULL,
    [Lunas] bit NULL,
    [Sisa_Faktur] decimal(18, 2) NULL,
    [Salesman] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [Disc_Akhir] decimal(18, 2) NULL,
    [Charge] decimal(18, 2) NULL
)
GO

CREATE TABLE [JualDetail] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [Jenis] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [BKP] bit NULL,
    [Point_Enabled] bit NULL,
    [Satuan2] nvarchar(50) NULL,
    [Konversi] decimal(18, 2) NULL,
    [Salesman] nvarchar(50) NULL
)
GO

CREATE TABLE [JualDetailTemp] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [Jenis] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [Satuan] nvarchar(50) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [BKP] bit NULL,
    [Point_Enabled] bit NULL,
    [Satuan2] nvarchar(50) NULL,
    [Konversi] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Qty_Min] decimal(18, 2) NULL
)
GO

CREATE TABLE [JualHead_Archived] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [JTempo] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [SalesType] nvarchar(50) NULL,
    [Lunas] bit NULL,
    [Sisa_Faktur] decimal(18, 2) NULL,
    [Salesman] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [Disc_Akhir] decimal(18, 2) NULL,
    [Charge] decimal(18, 2) NULL
)
GO

CREATE TABLE [JualDetail_Archived] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [Jenis] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [BKP] bit NULL,
    [Point_Enabled] bit NULL,
    [Satuan2] nvarchar(50) NULL,
    [Konversi] decimal(18, 2) NULL,
    [Salesman] nvarchar(50) NULL
)
GO

CREATE TABLE [JualDetail_Perodic] (
    [NoFak] nvarchar(50) NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL
)
GO

CREATE TABLE [JualHead_Dokter] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [Dokter] nvarchar(50) NULL,
    [NamaDokter] nvarchar(100) NULL
)
GO

CREATE TABLE [JualHeadOrder] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglOrder] datetime NULL,
    [TglKirim] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [SalesType] nvarchar(50) NULL,
    [Lunas] bit NULL,
    [Terkirim] bit NULL,
    [Salesman] nvarchar(50) NULL
)
GO

CREATE TABLE [JualDetailOrder] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [Jenis] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [BKP] bit NULL
)
GO

CREATE TABLE [PendingHead] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [JTempo] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [SalesType] nvarchar(50) NULL,
    [Lunas] bit NULL,
    [Sisa_Faktur] decimal(18, 2) NULL,
    [Salesman] nvarchar(50) NULL
)
GO

CREATE TABLE [PendingDetail] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [Jenis] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [BKP] bit NULL,
    [Satuan2] nvarchar(50) NULL,
    [Konversi] decimal(18, 2) NULL
)
GO

CREATE TABLE [CardDetail] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Jenis] nvarchar(50) NULL,
    [Bank] nvarchar(50) NULL,
    [NoKartu] nvarchar(50) NULL,
    [NamaPemegang] nvarchar(100) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Charge] decimal(18, 2) NULL,
    [Total] decimal(18, 2) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [CardDetail_Archived] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Jenis] nvarchar(50) NULL,
    [Bank] nvarchar(50) NULL,
    [NoKartu] nvarchar(50) NULL,
    [NamaPemegang] nvarchar(100) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Charge] decimal(18, 2) NULL,
    [Total] decimal(18, 2) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [Piutang] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [ID_Penjualan] nvarchar(50) NULL,
    [Salesman] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [Piutang_Archived] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [ID_Penjualan] nvarchar(50) NULL,
    [Salesman] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

-- R_Sales_Salesman's copies of JualHead and Piutang for the chosen dates: it empties, drops and
-- refills them (SELECT * INTO) before its reports read them.
SELECT * INTO [Salesman_JualHead] FROM [JualHead] WHERE 1 = 0
GO
SELECT * INTO [Salesman_Piutang] FROM [Piutang] WHERE 1 = 0
GO

CREATE TABLE [History] (
    [NoFak] nvarchar(50) NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [Jam] nvarchar(50) NULL,
    [Customer] nvarchar(50) NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [Harga] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [HistoryID] nvarchar(100) NULL
)
GO

CREATE TABLE [Sales_Ongkos_Kerja] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [OngkosKerja] decimal(18, 2) NULL,
    [Pekerja] nvarchar(100) NULL,
    [OngkosPerPekerja] decimal(18, 2) NULL
)
GO

CREATE TABLE [Sales_Ongkos_Kerja_Temp] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [OngkosKerja] decimal(18, 2) NULL,
    [Pekerja] nvarchar(100) NULL,
    [OngkosPerPekerja] decimal(18, 2) NULL
)
GO

CREATE TABLE [Komisi] (
    [NoTrx] nvarchar(50) NOT NULL,
    [TglTrx] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [Service] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NoFaktur] nvarchar(50) NULL,
    [Keluhan] nvarchar(255) NULL,
    [Status] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [BeliHead] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [JTempo] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Disc_Akhir] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Lunas] bit NULL,
    [Sisa_Faktur] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [PPN] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [BeliDetail] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

CREATE TABLE [BeliDetailTemp] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [HPP] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [Satuan] nvarchar(50) NULL,
    [Subtotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

CREATE TABLE [BeliHead_Archived] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [JTempo] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Disc_Akhir] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [Lunas] bit NULL,
    [Sisa_Faktur] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [PPN] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [BeliDetail_Archived] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

CREATE TABLE [POHead] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [JTempo] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Disc_Akhir] decimal(18, 2) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Sisa] decimal(18, 2) NULL,
    [PPN] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [PODetail] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [PODetailTemp] (
    [NoFak] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [TglFak] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [HPP] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [Satuan] nvarchar(50) NULL,
    [Subtotal] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [Hutang] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Beli_ID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [Hutang_Archived] (
    [NoFaktur] nvarchar(50) NOT NULL,
    [TglFaktur] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [Bayar] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Beli_ID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [ReturJualHead] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [NoFaktur] nvarchar(50) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Metode] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturJual] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [SubHarga] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturJualHead_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [NoFaktur] nvarchar(50) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Metode] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturJual_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [SubHarga] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturBeliHead] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [NoFaktur] nvarchar(50) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturBeli] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturBeliHead_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Supplier] nvarchar(50) NULL,
    [NoFaktur] nvarchar(50) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [ReturBeli_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [HPP] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Keterangan] nvarchar(255) NULL
)
GO

CREATE TABLE [PStockHead] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Point_Used] decimal(18, 2) NULL
)
GO

CREATE TABLE [PStockDetail] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [Tanggal] datetime NULL,
    [KodeBarang] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Point_Used] decimal(18, 2) NULL
)
GO

CREATE TABLE [PStockDetailTemp] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [Tanggal] datetime NULL,
    [KodeBarang] nvarchar(50) NULL,
    [NamaBarang] nvarchar(100) NULL,
    [HPP] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [Subtotal] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Point_Used] decimal(18, 2) NULL
)
GO

CREATE TABLE [PStockHead_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Customer] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [Total] decimal(18, 2) NULL,
    [Point_Used] decimal(18, 2) NULL
)
GO

CREATE TABLE [PStockDetail_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Idx] int NULL,
    [Tanggal] datetime NULL,
    [KodeBarang] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [SubTotal] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL,
    [Point_Used] decimal(18, 2) NULL
)
GO

CREATE TABLE [PecahStock] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [Lokasi] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [PecahStock_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [Lokasi] nvarchar(50) NULL,
    [User_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [AturStock] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Keterangan] nvarchar(255) NULL,
    [UserID] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Subtotal] decimal(18, 2) NULL,
    [Lokasi] nvarchar(50) NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Satuan] nvarchar(50) NULL,
    [Stock_Fisik] decimal(18, 2) NULL,
    [Selisih] decimal(18, 2) NULL
)
GO

CREATE TABLE [AturStock_Archived] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Keterangan] nvarchar(255) NULL,
    [UserID] nvarchar(50) NULL,
    [Jurnal_ID] nvarchar(50) NULL,
    [HPP] decimal(18, 2) NULL,
    [Subtotal] decimal(18, 2) NULL,
    [Lokasi] nvarchar(50) NULL,
    [KodeBrg] nvarchar(50) NULL,
    [Satuan] nvarchar(50) NULL,
    [Stock_Fisik] decimal(18, 2) NULL,
    [Selisih] decimal(18, 2) NULL
)
GO

CREATE TABLE [Stock_Transfer_Head] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Dari] nvarchar(50) NULL,
    [Ke] nvarchar(50) NULL,
    [UserName] nvarchar(50) NULL
)
GO

CREATE TABLE [Stock_Transfer] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [Dari] nvarchar(50) NULL,
    [Ke] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [Idx] int NULL
)
GO

CREATE TABLE [Stock_Transfer_Head_Archived] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Dari] nvarchar(50) NULL,
    [Ke] nvarchar(50) NULL,
    [UserName] nvarchar(50) NULL
)
GO

CREATE TABLE [Stock_Transfer_Archived] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [NamaBrg] nvarchar(100) NULL,
    [Dari] nvarchar(50) NULL,
    [Ke] nvarchar(50) NULL,
    [Qty] decimal(18, 2) NULL,
    [Idx] int NULL
)
GO

CREATE TABLE [LR_By_HPP] (
    [NoTrx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [KodeBrg] nvarchar(50) NULL,
    [HPP_Lama] decimal(18, 2) NULL,
    [HPP_Baru] decimal(18, 2) NULL,
    [Selisih] decimal(18, 2) NULL,
    [Qty] decimal(18, 2) NULL,
    [Subtotal] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [Jurnal_Head] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Jenis_Trx] nvarchar(50) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Posted] bit NULL
)
GO

CREATE TABLE [Jurnal_Detail] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeAkun] nvarchar(50) NULL,
    [NamaAkun] nvarchar(100) NULL,
    [Debet] decimal(18, 2) NULL,
    [Kredit] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Posted] bit NULL DEFAULT 0,
    [Project] nvarchar(50) NULL
)
GO

CREATE TABLE [Jurnal_Head_Archived] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Jenis_Trx] nvarchar(50) NULL,
    [Nominal] decimal(18, 2) NULL,
    [Posted] bit NULL
)
GO

CREATE TABLE [Jurnal_Detail_Archived] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeAkun] nvarchar(50) NULL,
    [NamaAkun] nvarchar(100) NULL,
    [Debet] decimal(18, 2) NULL,
    [Kredit] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Posted] bit NULL DEFAULT 0,
    [Project] nvarchar(50) NULL
)
GO

CREATE TABLE [Jurnal_Closed] (
    [No_Trx] nvarchar(50) NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeAkun] nvarchar(50) NULL,
    [Debet] decimal(18, 2) NULL,
    [Kredit] decimal(18, 2) NULL
)
GO

CREATE TABLE [Jurnal_PA] (
    [No_Trx] nvarchar(50) NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeAkun] nvarchar(50) NULL,
    [Debet] decimal(18, 2) NULL,
    [Kredit] decimal(18, 2) NULL
)
GO

CREATE TABLE [Jurnal_PI] (
    [No_Trx] nvarchar(50) NULL,
    [Tanggal] datetime NULL,
    [Idx] int NULL,
    [KodeAkun] nvarchar(50) NULL,
    [Debet] decimal(18, 2) NULL,
    [Kredit] decimal(18, 2) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Project] nvarchar(50) NULL
)
GO

CREATE TABLE [Jurnal_Kasir] (
    [No_Trx] nvarchar(50) NOT NULL,
    [Tgl_Trx] datetime NULL,
    [KodeAkun] nvarchar(50) NULL,
    [NamaAkun] nvarchar(100) NULL,
    [Keterangan] nvarchar(255) NULL,
    [Nominal] decimal(18, 2) NULL,
    [UserID] nvarchar(50) NULL,
    [Kas_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [BG] (
    [ID] nvarchar(50) NOT NULL,
    [Tanggal] datetime NULL,
    [Tipe] nvarchar(50) NULL,
    [TipeTrx] nvarchar(50) NULL,
    [No_Trx] nvarchar(50) NULL,
    [NoBG] nvarchar(50) NULL,
    [BankTertarik] nvarchar(100) NULL,
    [RekTertarik] nvarchar(50) NULL,
    [BankPenerima] nvarchar(100) NULL,
    [RekPenerima] nvarchar(50) NULL,
    [TglEfektif] datetime NULL,
    [TglPencairan] datetime NULL,
    [Nominal] decimal(18, 2) NULL,
    [Administrasi] decimal(18, 2) NULL,
    [Cair] bit NULL,
    [AutoCair] bit NULL
)
GO

CREATE TABLE [Anggota_Simpanan] (
    [NoTrx] nvarchar(50) NOT NULL,
    [TglTrx] datetime NULL,
    [NoAnggota] nvarchar(50) NULL,
    [SP] decimal(18, 2) NULL,
    [SW] decimal(18, 2) NULL,
    [SS] decimal(18, 2) NULL,
    [Jurnal_ID] nvarchar(50) NULL
)
GO

CREATE TABLE [Sales_User] (
    [User_ID] nvarchar(50) NOT NULL,
    [UserName] nvarchar(50) NULL,
    [Modal] decimal(18, 2) NULL,
    [Jual] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Charge] decimal(18, 2) NULL,
    [Piutang_Out] decimal(18, 2) NULL,
    [Piutang_In] decimal(18, 2) NULL,
    [Hutang] decimal(18, 2) NULL,
    [Beli] decimal(18, 2) NULL,
    [Kas_Keluar] decimal(18, 2) NULL,
    [Retur] decimal(18, 2) NULL,
    [Pending] decimal(18, 2) NULL,
    [Card] decimal(18, 2) NULL,
    [Cash] decimal(18, 2) NULL,
    [Saldo] decimal(18, 2) NULL
)
GO

CREATE TABLE [Sales_User_Rekap] (
    [Tgl] datetime NULL,
    [User_ID] nvarchar(50) NULL,
    [UserName] nvarchar(50) NULL,
    [Jual] decimal(18, 2) NULL,
    [Discount] decimal(18, 2) NULL,
    [Charge] decimal(18, 2) NULL,
    [Piutang_Out] decimal(18, 2) NULL,
    [Piutang_In] decimal(18, 2) NULL,
    [Hutang] decimal(18, 2) NULL,
    [Beli] decimal(18, 2) NULL,
    [Kas_Keluar] decimal(18, 2) NULL,
    [Retur] decimal(18, 2) NULL,
    [Pending] decimal(18, 2) NULL,
    [Card] decimal(18, 2) NULL,
    [Cash] decimal(18, 2) NULL
)
GO

CREATE TABLE [Grafik_Bulanan] (
    [Bulan] int NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [Persentase] decimal(18, 2) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

CREATE TABLE [Grafik_Harian] (
    [Tanggal] datetime NULL,
    [SubTotal] decimal(18, 2) NULL,
    [SubHPP] decimal(18, 2) NULL,
    [SubDiscount] decimal(18, 2) NULL,
    [Persentase] decimal(18, 2) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

CREATE TABLE [DuplicateRemover] (
    [Trx] nvarchar(50) NULL,
    [Idx] int NULL,
    [Cnt] int NULL
)
GO

CREATE TABLE [DataUploader] (
    [TableName] nvarchar(50) NULL,
    [KeyCol] nvarchar(50) NULL,
    [KeyVal] nvarchar(100) NULL,
    [Method] nvarchar(50) NULL,
    [KeyCol2] nvarchar(50) NULL,
    [KeyVal2] nvarchar(100) NULL
)
GO

CREATE TABLE [DataDownloader] (
    [TableName] nvarchar(50) NULL,
    [KeyCol] nvarchar(50) NULL,
    [KeyVal] nvarchar(100) NULL,
    [Method] nvarchar(50) NULL,
    [KeyCol2] nvarchar(50) NULL,
    [KeyVal2] nvarchar(100) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

CREATE TABLE [Sync_Log] (
    [Date] datetime NULL,
    [Tipe] nvarchar(50) NULL,
    [Action] nvarchar(50) NULL,
    [TableName] nvarchar(50) NULL,
    [KeyVal] nvarchar(100) NULL,
    [Msg] nvarchar(max) NULL
)
GO

CREATE TABLE [SPLite] (
    [IMEI] nvarchar(50) NULL,
    [Company] nvarchar(100) NULL,
    [Expired] datetime NULL
)
GO

CREATE TABLE [Telegram_queue] (
    [id] int IDENTITY(1,1) NOT NULL,
    [waktu] datetime NULL,
    [tujuan] nvarchar(50) NULL,
    [pesan] nvarchar(max) NULL,
    [RKM] nvarchar(50) NULL,
    [NoTrx] nvarchar(50) NULL,
    [Tipe] nvarchar(50) NULL
)
GO

CREATE TABLE [Telegram_Registered] (
    [Chat_ID] nvarchar(50) NULL,
    [Nama] nvarchar(100) NULL
)
GO

CREATE TABLE [Telegram_Inbox] (
    [NoTrx] nvarchar(50) NULL,
    [Tipe] nvarchar(50) NULL,
    [Pesan] nvarchar(max) NULL,
    [Tanggal] datetime NULL
)
GO

CREATE TABLE [MoPulDeposit] (
    [Ref_ID] nvarchar(50) NOT NULL,
    [JumlahDiminta] decimal(18, 2) NULL,
    [JumlahTransfer] decimal(18, 2) NULL,
    [KodeUnik] nvarchar(50) NULL,
    [Kanal] nvarchar(50) NULL,
    [Bank] nvarchar(50) NULL,
    [AccountNo] nvarchar(50) NULL,
    [PaymentMethod] nvarchar(50) NULL,
    [Status] nvarchar(50) NULL,
    [Catatan] nvarchar(255) NULL,
    [Tgl] datetime NULL
)
GO

CREATE TABLE [MoPulPrepaid] (
    [Ref_ID] nvarchar(50) NOT NULL,
    [Tujuan] nvarchar(50) NULL,
    [Code] nvarchar(50) NULL,
    [Status] nvarchar(50) NULL,
    [Message] nvarchar(255) NULL,
    [SN] nvarchar(100) NULL,
    [Balance] nvarchar(50) NULL,
    [tr_id] nvarchar(50) NULL,
    [Tgl_Trx] datetime NULL,
    [Pay_Tipe] nvarchar(50) NULL
)
GO

CREATE TABLE [MoPulPostpaid] (
    [tr_id] nvarchar(50) NULL,
    [code] nvarchar(50) NULL,
    [hp] nvarchar(50) NULL,
    [tr_name] nvarchar(100) NULL,
    [period] nvarchar(50) NULL,
    [nominal] decimal(18, 2) NULL,
    [admin] decimal(18, 2) NULL,
    [denda] decimal(18, 2) NULL,
    [ref_id] nvarchar(50) NOT NULL,
    [response_code] nvarchar(50) NULL,
    [message] nvarchar(255) NULL,
    [price] decimal(18, 2) NULL,
    [selling_price] decimal(18, 2) NULL,
    [lembar_tagihan] decimal(18, 2) NULL,
    [tgl_bayar] datetime NULL,
    [noref] nvarchar(50) NULL,
    [tgl_inquiry] datetime NULL
)
GO

-- The provider's answer codes for postpaid bills: POS: Pascabayar shows a refused inquiry or payment as
-- "Code: Description" and its Status. It was a view over MoPulPostpaid; a database that runs these scripts
-- again drops that view first.
IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[MoPulPostpaidResponse]') AND type = 'V') DROP VIEW [MoPulPostpaidResponse]
GO
CREATE TABLE [MoPulPostpaidResponse] (
    [Code] nvarchar(50) NOT NULL,
    [Description] nvarchar(255) NULL,
    [Status] nvarchar(50) NULL
)
GO

CREATE TABLE [MoPulPriceList] (
    [Kode] nvarchar(50) NOT NULL,
    [Operator] nvarchar(50) NULL,
    [Nominal] nvarchar(100) NULL,
    [HPP] decimal(18, 2) NULL,
    [Harga] decimal(18, 2) NULL,
    [Tipe] nvarchar(50) NULL,
    [MasaAktif] nvarchar(50) NULL,
    [Deskripsi] nvarchar(max) NULL
)
GO

CREATE TABLE [MopulPricelistPostpaid] (
    [Code] nvarchar(50) NOT NULL,
    [Nama] nvarchar(100) NULL,
    [Type] nvarchar(50) NULL
)
GO

CREATE TABLE [Lokasi_Stock_Periodic_Unempty] (
    [Kode] nvarchar(50) NULL,
    [Lokasi] nvarchar(50) NULL
)
GO

-- First data: only the rows the program reads on its way in. Each INSERT adds its row only
-- when it is missing, so the script can run again (DB_Upgrade runs it whenever DB_Ver <= 21.27).
-- Ver starts at 0 so that DB_Upgrade's legacy routines run on this database; UPDATE_VER then
-- stamps the application version. 0 reads the same in every culture (the program reads and writes
-- DB_Ver as text in the machine's number format, e.g. 21,41 under id-ID).
INSERT INTO [Ver] ([DB_Ver]) SELECT '0' WHERE NOT EXISTS (SELECT * FROM [Ver])
GO
INSERT INTO [System] ([NamaPerusahaan], [NPWP], [Deskripsi], [Alamat], [Tlp], [Promo], [Reset_Faktur], [ServerPulsaKodeAgen], [ServerPulsaKodeAkses])
SELECT 'Brirovia', '00.000.000.0-000.000', '-', '-', '-', '', 'Harian', '', '' WHERE NOT EXISTS (SELECT * FROM [System])
GO
INSERT INTO [Lokasi] ([Kode], [Nama]) SELECT 'TK', 'Toko' WHERE NOT EXISTS (SELECT * FROM [Lokasi])
GO
INSERT INTO [Users] ([User_ID], [UserName], [Password], [Level], [isSales], [IDKomputer], [DefaultKas], [Salesman], [Lokasi], [AndroidAdm])
SELECT 'admin', 'admin', 'admin', 'Administrator', 0, '', '1111011001', '', 'TK', '' WHERE NOT EXISTS (SELECT * FROM [Users])
GO
INSERT INTO [Hak_Akses] SELECT 'Administrator', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1
WHERE NOT EXISTS (SELECT * FROM [Hak_Akses] WHERE [Level] = 'Administrator')
GO
INSERT INTO [Customer] ([Kode], [Nama], [Alamat], [Region], [Telepon], [SaldoAwal], [Grosir], [TipeHarga], [NPWP], [Limit])
SELECT '000', 'UMUM', '-', '-', '-', 0, 0, 'Standard', '00.000.000.0-000.000', 0 WHERE NOT EXISTS (SELECT * FROM [Customer] WHERE [Kode] = '000')
GO
-- Master Barang saves an item with no consignor under supplier "000" ("None") and looks it up when the item opens.
INSERT INTO [Supplier] ([Kode], [Nama], [Alamat], [Telepon], [SaldoAwal], [Margin], [CP], [Notes])
SELECT '000', 'None', '-', '-', 0, 0, '-', '-' WHERE NOT EXISTS (SELECT * FROM [Supplier] WHERE [Kode] = '000')
GO
INSERT INTO [Settings] ([Kas], [Persediaan], [Piutang], [Hutang], [Penjualan], [HPP], [By_Disc], [Pnd_Disc], [By_Retur], [Pnd_HPP], [By_HPP], [Pnd_Stok], [By_Stok], [Laba_Ditahan], [SP], [SW], [SS], [Penjualan_Jasa], [Penggunaan_Stock], [Auto_Jurnal], [HPP_Jasa], [Persediaan_Jasa], [BGIn], [BGOut], [BGAdm], [Komisi], [Hutang_PPN])
SELECT '1111011001', '1111031001', '1111021001', '2121011001', '4141011001', '5151011001', '5151011003', '4141011003', '5151011004', '4141011004', '5151011005', '4141011005', '5151011006', '3131011001', '3131011002', '3131011003', '3131011004', '4141011002', '5151011007', 1, '5151011002', '1111031002', '1111041001', '2121011003', '5151011009', '5151011008', '2121011002'
WHERE NOT EXISTS (SELECT * FROM [Settings])
GO
INSERT INTO [My_Setting] ([Pembulatan], [Point_Conversion], [Perpanjang_Member], [Lock_Date], [Lock_Password])
SELECT 1, 10000, '', NULL, '' WHERE NOT EXISTS (SELECT * FROM [My_Setting])
GO
INSERT INTO [Stock_Periode] ([Dari], [Sampai]) SELECT '20260101', '20261231' WHERE NOT EXISTS (SELECT * FROM [Stock_Periode])
GO
INSERT INTO [Akun_Category] ([ID], [CategoryName]) SELECT 1, 'Aktiva' WHERE NOT EXISTS (SELECT * FROM [Akun_Category] WHERE [ID] = 1)
GO
INSERT INTO [Akun_Category] ([ID], [CategoryName]) SELECT 2, 'Kewajiban' WHERE NOT EXISTS (SELECT * FROM [Akun_Category] WHERE [ID] = 2)
GO
INSERT INTO [Akun_Category] ([ID], [CategoryName]) SELECT 3, 'Modal' WHERE NOT EXISTS (SELECT * FROM [Akun_Category] WHERE [ID] = 3)
GO
INSERT INTO [Akun_Category] ([ID], [CategoryName]) SELECT 4, 'Pendapatan' WHERE NOT EXISTS (SELECT * FROM [Akun_Category] WHERE [ID] = 4)
GO
INSERT INTO [Akun_Category] ([ID], [CategoryName]) SELECT 5, 'Beban' WHERE NOT EXISTS (SELECT * FROM [Akun_Category] WHERE [ID] = 5)
GO
INSERT INTO [Akun_Group] ([CID], [GID], [GroupName]) SELECT 1, 11, 'Aktiva Lancar' WHERE NOT EXISTS (SELECT * FROM [Akun_Group] WHERE [GID] = 11)
GO
INSERT INTO [Akun_Group] ([CID], [GID], [GroupName]) SELECT 2, 21, 'Kewajiban Lancar' WHERE NOT EXISTS (SELECT * FROM [Akun_Group] WHERE [GID] = 21)
GO
INSERT INTO [Akun_Group] ([CID], [GID], [GroupName]) SELECT 3, 31, 'Modal' WHERE NOT EXISTS (SELECT * FROM [Akun_Group] WHERE [GID] = 31)
GO
INSERT INTO [Akun_Group] ([CID], [GID], [GroupName]) SELECT 4, 41, 'Pendapatan Usaha' WHERE NOT EXISTS (SELECT * FROM [Akun_Group] WHERE [GID] = 41)
GO
INSERT INTO [Akun_Group] ([CID], [GID], [GroupName]) SELECT 5, 51, 'Beban Usaha' WHERE NOT EXISTS (SELECT * FROM [Akun_Group] WHERE [GID] = 51)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 1, 11, 111101, 'Kas dan Bank' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 111101)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 1, 11, 111102, 'Piutang' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 111102)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 1, 11, 111103, 'Persediaan' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 111103)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 1, 11, 111104, 'Giro' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 111104)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 2, 21, 212101, 'Hutang' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 212101)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 3, 31, 313101, 'Modal dan Simpanan' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 313101)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 4, 41, 414101, 'Pendapatan' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 414101)
GO
INSERT INTO [Akun_Header] ([CID], [GID], [HID], [Header_Name]) SELECT 5, 51, 515101, 'Beban' WHERE NOT EXISTS (SELECT * FROM [Akun_Header] WHERE [HID] = 515101)
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 1, 11, 111101, '1111011001', 'Kas', 'Debet', 0, 1, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '1111011001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 1, 11, 111101, '1111011002', 'Bank', 'Debet', 0, 1, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '1111011002')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 1, 11, 111102, '1111021001', 'Piutang Dagang', 'Debet', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '1111021001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 1, 11, 111103, '1111031001', 'Persediaan Barang', 'Debet', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '1111031001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 1, 11, 111103, '1111031002', 'Persediaan Jasa', 'Debet', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '1111031002')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 1, 11, 111104, '1111041001', 'Giro Masuk', 'Debet', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '1111041001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 2, 21, 212101, '2121011001', 'Hutang Dagang', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '2121011001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 2, 21, 212101, '2121011002', 'Hutang PPN', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '2121011002')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 2, 21, 212101, '2121011003', 'Giro Keluar', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '2121011003')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 3, 31, 313101, '3131011001', 'Laba Ditahan', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '3131011001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 3, 31, 313101, '3131011002', 'Simpanan Pokok', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '3131011002')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 3, 31, 313101, '3131011003', 'Simpanan Wajib', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '3131011003')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 3, 31, 313101, '3131011004', 'Simpanan Sukarela', 'Kredit', 0, 0, 0, 1, 0, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '3131011004')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 4, 41, 414101, '4141011001', 'Penjualan', 'Kredit', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '4141011001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 4, 41, 414101, '4141011002', 'Penjualan Jasa', 'Kredit', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '4141011002')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 4, 41, 414101, '4141011003', 'Pendapatan Discount', 'Kredit', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '4141011003')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 4, 41, 414101, '4141011004', 'Pendapatan Selisih HPP', 'Kredit', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '4141011004')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 4, 41, 414101, '4141011005', 'Pendapatan Selisih Stok', 'Kredit', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '4141011005')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011001', 'Harga Pokok Penjualan', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011001')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011002', 'Harga Pokok Jasa', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011002')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011003', 'Biaya Discount', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011003')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011004', 'Biaya Retur', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011004')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011005', 'Biaya Selisih HPP', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011005')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011006', 'Biaya Selisih Stok', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011006')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011007', 'Biaya Penggunaan Stock', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011007')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011008', 'Biaya Komisi', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011008')
GO
INSERT INTO [Akun_Daftar] ([CID], [GID], [HID], [KodeAkun], [NamaAkun], [Normal_Post], [Saldo_Awal], [CF], [MT], [NR], [LR], [PM]) SELECT 5, 51, 515101, '5151011009', 'Biaya Administrasi Bank', 'Debet', 0, 0, 0, 0, 1, 0 WHERE NOT EXISTS (SELECT * FROM [Akun_Daftar] WHERE [KodeAkun] = '5151011009')
GO
-- MobilePulsa's postpaid products, listed by POS: Pascabayar, Internet/TV, Finance, PDAM and PBB (Server Pulsa
-- replaces them with its own list).
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'PLNPOSTPAID', 'PLN Pasca Bayar', 'pascabayar' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'PLNPOSTPAID')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'BPJS', 'BPJS Kesehatan', 'pascabayar' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'BPJS')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'HPTHREE', 'Three Pascabayar', 'pascabayar' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'HPTHREE')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'TELKOMPSTN', 'Telkom PSTN/Speedy', 'internet' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'TELKOMPSTN')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'CBN', 'CBN Internet', 'internet' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'CBN')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'TVBIG', 'BIG TV', 'tv' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'TVBIG')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'FNMEGA', 'Mega Finance', 'finance' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'FNMEGA')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'PDAMKOTA.SURABAYA', 'PDAM Kota Surabaya', 'pdam' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'PDAMKOTA.SURABAYA')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'PDAMKOTA.MEDAN', 'PDAM Kota Medan', 'pdam' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'PDAMKOTA.MEDAN')
GO
INSERT INTO [MopulPricelistPostpaid] ([Code], [Nama], [Type]) SELECT 'PBBKOT.CIMAHI', 'PBB Kota Cimahi', 'pbb' WHERE NOT EXISTS (SELECT * FROM [MopulPricelistPostpaid] WHERE [Code] = 'PBBKOT.CIMAHI')
GO
-- MobilePulsa's answer codes for postpaid bills: 00 is paid (SUKSES), 05, 39 and 201 wait for the status
-- check (PENDING, as Sales reads them), the others are refused (GAGAL).
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '00', 'PAYMENT / INQUIRY SUCCESS', 'SUKSES' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '00')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '05', 'UNDEFINED ERROR', 'PENDING' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '05')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '11', 'DUPLICATE REFF_ID', 'GAGAL' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '11')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '14', 'INCORRECT DESTINATION NUMBER', 'GAGAL' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '14')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '16', 'SALDO TIDAK CUKUP', 'GAGAL' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '16')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '34', 'BILL ALREADY PAID', 'GAGAL' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '34')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '39', 'PENDING / TRANSACTION IN PROCESS', 'PENDING' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '39')
GO
INSERT INTO [MoPulPostpaidResponse] ([Code], [Description], [Status]) SELECT '201', 'UNDEFINED RESPONSE CODE', 'PENDING' WHERE NOT EXISTS (SELECT * FROM [MoPulPostpaidResponse] WHERE [Code] = '201')
GO
