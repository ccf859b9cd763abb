-- RalreMex: schema and seed rows for PostgreSQL 15.
--
-- Load into an empty database owned by role ralremex, as the superuser postgres:
--   su postgres -c "psql -v ON_ERROR_STOP=1 -d DBNAME -f src/Database.sql"
-- Section 1 needs a superuser (a cast needs ownership of type smallint or boolean); section 2
-- then switches to the database owner, so the tables belong to ralremex.
-- Role ralremex can load the file itself (psql -h 127.0.0.1 -U ralremex -d DBNAME -f ...) only
-- when the two casts are already there, e.g. because a superuser ran section 1 in template1
-- before the database was created.
--
-- Names are unquoted and fold to lower case. Bit-like flags are boolean, Ngay* are date,
-- amounts and quantities are integer, the rest is text.

SET client_encoding = 'UTF8';

-- 1. Casts: the code stores Convert.ToByte(checkbox) (smallint) and "False" (text) into boolean
--    columns, as SQL Server does with bit.
DO $$
BEGIN
    IF NOT EXISTS (SELECT 1 FROM pg_cast WHERE castsource = 'smallint'::regtype AND casttarget = 'boolean'::regtype) THEN
        IF NOT (SELECT rolsuper FROM pg_roles WHERE rolname = current_user) THEN
            RAISE EXCEPTION 'The cast smallint -> boolean needs a superuser: load this file as postgres.';
        END IF;
        CREATE FUNCTION smallint_to_boolean(smallint) RETURNS boolean
            LANGUAGE sql IMMUTABLE STRICT AS $f$ SELECT $1 <> 0 $f$;
        CREATE CAST (smallint AS boolean) WITH FUNCTION smallint_to_boolean(smallint) AS ASSIGNMENT;
    END IF;
    IF NOT EXISTS (SELECT 1 FROM pg_cast WHERE castsource = 'text'::regtype AND casttarget = 'boolean'::regtype) THEN
        IF NOT (SELECT rolsuper FROM pg_roles WHERE rolname = current_user) THEN
            RAISE EXCEPTION 'The cast text -> boolean needs a superuser: load this file as postgres.';
        END IF;
        -- boolin reads 'True', 'False', '1', '0' and the other boolean spellings.
        CREATE FUNCTION text_to_boolean(text) RETURNS boolean
            LANGUAGE sql IMMUTABLE STRICT AS $f$ SELECT boolin(textout($1)) $f$;
        CREATE CAST (text AS boolean) WITH FUNCTION text_to_boolean(text) AS ASSIGNMENT;
    END IF;
END
$$;

-- 2. Tables, owned by the database owner.
DO $$
BEGIN
    IF (SELECT rolsuper FROM pg_roles WHERE rolname = current_user) THEN
        EXECUTE format('SET ROLE %I', (SELECT pg_get_userbyid(datdba) FROM pg_database WHERE datname = current_database()));
    END IF;
END
$$;

CREATE TABLE DataWork (
    Maso_NV text,
    Hoten text,
    Name text,
    Ngaysinh date,
    Gioitinh text,
    So_dien_thoai text,
    Email text,
    So_CMND text,
    Ngaycap date,
    Noicap text,
    Quoctich text,
    Tinhtrang text,
    Trinhdo text,
    Chuyenmon text,
    Truong_daotao text,
    Trinhdo_TA text,
    Vanbang_bosung text,
    Nop_CMND boolean DEFAULT false,
    Nop_Vanbang boolean DEFAULT false,
    Tinh_TT text,
    QuanHuyen_TT text,
    PhuongXa_TT text,
    Diachi_TT text,
    Tinh_NQ text,
    QuanHuyen_NQ text,
    PhuongXa_NQ text,
    Diachi_NQ text,
    Thuockhoi text,
    Bophan text,
    Chucvu text,
    Posion text,
    Luong_thuviec integer,
    Ngaythuviec date,
    Sothang_thuviec text,
    Luong_chinhthuc integer,
    Ngay_HDLD1 date,
    So_HDLD1 text,
    Loai_HDLD1 text,
    Ngay_HDLD2 date,
    So_HDLD2 text,
    Loai_HDLD2 text,
    Ngay_HDLD3 date,
    So_HDLD3 text,
    Loai_HDLD3 text,
    Luong_BHXH integer,
    Maso_BHXH text,
    So_Bank text,
    Ten_Bank text,
    Url_Avatar text,
    Url_FileScan text,
    Thuoc_congty text,
    Ngayketthuc date,
    So_QDNV text,
    Edit_by text
);

-- Staff who left: the same columns.
CREATE TABLE Resigned (LIKE DataWork INCLUDING DEFAULTS);

CREATE TABLE Family (
    Maso_NV text,
    Hoten text,
    Is_chuho boolean DEFAULT false,
    Ma_hokhau text,
    Noi_thuongtru text,
    Hoten_CH text,
    Ngaysinh_CH date,
    Gioitinh_CH text,
    Quequan_CH text,
    CMND_CH text,
    Quanhe_1 text, Hoten_1 text, Ngaysinh_1 date, Gioitinh_1 text, Quequan_1 text, CMND_1 text,
    Quanhe_2 text, Hoten_2 text, Ngaysinh_2 date, Gioitinh_2 text, Quequan_2 text, CMND_2 text,
    Quanhe_3 text, Hoten_3 text, Ngaysinh_3 date, Gioitinh_3 text, Quequan_3 text, CMND_3 text,
    Quanhe_4 text, Hoten_4 text, Ngaysinh_4 date, Gioitinh_4 text, Quequan_4 text, CMND_4 text,
    Quanhe_5 text, Hoten_5 text, Ngaysinh_5 date, Gioitinh_5 text, Quequan_5 text, CMND_5 text,
    Quanhe_6 text, Hoten_6 text, Ngaysinh_6 date, Gioitinh_6 text, Quequan_6 text, CMND_6 text,
    Quanhe_7 text, Hoten_7 text, Ngaysinh_7 date, Gioitinh_7 text, Quequan_7 text, CMND_7 text,
    Quanhe_8 text, Hoten_8 text, Ngaysinh_8 date, Gioitinh_8 text, Quequan_8 text, CMND_8 text,
    Quanhe_9 text, Hoten_9 text, Ngaysinh_9 date, Gioitinh_9 text, Quequan_9 text, CMND_9 text,
    Quanhe_10 text, Hoten_10 text, Ngaysinh_10 date, Gioitinh_10 text, Quequan_10 text, CMND_10 text
);

CREATE TABLE Login (
    Username text,
    Password text,
    Admin boolean DEFAULT false
);

CREATE TABLE Log (
    Info text,
    Time timestamp,
    Username text
);

CREATE TABLE IP_Online (
    ip text
);

-- Lookups
CREATE TABLE HDLD (
    Lan_HDLD text,
    Thu_viec text,
    Loai_HDLD text
);

CREATE TABLE Posion (
    Khoi text,
    Bo_phan text,
    Chuc_vu text,
    Posion text
);

CREATE TABLE Quoctich (
    Quoc_tich text
);

CREATE TABLE Address (
    Tinh_TP text,
    Code_TinhTP text,
    Quan_Huyen text,
    Code_QH text,
    Phuong_Xa text,
    Code_PX text
);

CREATE TABLE Quanhe (
    Quanhe text
);

-- Uniform store
CREATE TABLE UniForm_ID (
    ID_Un text,
    Name_Un text,
    Size text,
    Giatien integer,
    Donvi text,
    Ngaynhap date,
    Lock boolean DEFAULT false
);

CREATE TABLE UniForm_kho (
    ID_Kho text,
    ID_Un text,
    Name_Un text,
    Soluong integer,
    Size text,
    Ngaynhap date,
    Lock boolean DEFAULT false
);

CREATE TABLE UniForm_xuat (
    ID_Xuat text,
    ID_Un text,
    Name_Un text,
    User_ID text,
    User_Name text,
    Soluong integer,
    Size text,
    Ngayxuat date,
    Refurn boolean DEFAULT false,
    Ngaytra date,
    Soluongmat integer,
    Tienmat integer,
    Lock boolean DEFAULT false
);

-- 3. Seed rows.

-- Every row has a probation length (the probation list shows all rows); the contract round and
-- contract type lists skip empty values. Defaults in NewUser: "2 tháng", "1 năm",
-- "Không thời hạn".
INSERT INTO HDLD (Lan_HDLD, Thu_viec, Loai_HDLD) VALUES
    ('Lần 1', '1 tháng', '1 năm'),
    ('Lần 2', '2 tháng', '2 năm'),
    ('Lần 3', '3 tháng', '3 năm'),
    ('', '6 tháng', 'Không thời hạn');

-- Khoi as thuockhoi() writes it; Posion is the English title that goes with Chuc_vu on the
-- bilingual printouts.
INSERT INTO Posion (Khoi, Bo_phan, Chuc_vu, Posion) VALUES
    ('Khối Resort', 'Lễ tân', 'Trưởng bộ phận Lễ tân', 'Front Office Manager'),
    ('Khối Resort', 'Lễ tân', 'Nhân viên Lễ tân', 'Receptionist'),
    ('Khối Resort', 'Buồng phòng', 'Giám sát Buồng phòng', 'Housekeeping Supervisor'),
    ('Khối Resort', 'Buồng phòng', 'Nhân viên Buồng phòng', 'Room Attendant'),
    ('Khối Resort', 'Nhà hàng', 'Quản lý Nhà hàng', 'Restaurant Manager'),
    ('Khối Resort', 'Nhà hàng', 'Nhân viên Phục vụ', 'Waiter'),
    ('Khối Resort', 'Hành chính - Nhân sự', 'Trưởng phòng Nhân sự', 'HR Manager'),
    ('Khối Resort', 'Hành chính - Nhân sự', 'Nhân viên Nhân sự', 'HR Officer'),
    ('Khối Lụa', 'Dệt', 'Tổ trưởng Dệt', 'Weaving Team Leader'),
    ('Khối Lụa', 'Dệt', 'Công nhân Dệt', 'Weaver'),
    ('Khối Lụa', 'Nhuộm', 'Tổ trưởng Nhuộm', 'Dyeing Team Leader'),
    ('Khối Lụa', 'Nhuộm', 'Công nhân Nhuộm', 'Dyer'),
    ('Khối Lụa', 'Kinh doanh', 'Trưởng phòng Kinh doanh', 'Sales Manager'),
    ('Khối Lụa', 'Kinh doanh', 'Nhân viên Bán hàng', 'Sales Staff'),
    ('Khối Lụa', 'Kho', 'Thủ kho', 'Storekeeper');

INSERT INTO Quoctich (Quoc_tich) VALUES
    ('Việt Nam'),
    ('Lào'),
    ('Campuchia'),
    ('Trung Quốc'),
    ('Hàn Quốc'),
    ('Nhật Bản'),
    ('Hoa Kỳ');

-- One row per ward, with its district and province.
INSERT INTO Address (Tinh_TP, Code_TinhTP, Quan_Huyen, Code_QH, Phuong_Xa, Code_PX) VALUES
    ('Tỉnh Quảng Nam', '49', 'Thành phố Tam Kỳ', '502', 'Phường Tân Thạnh', '20335'),
    ('Tỉnh Quảng Nam', '49', 'Thành phố Tam Kỳ', '502', 'Phường An Mỹ', '20341'),
    ('Tỉnh Quảng Nam', '49', 'Thành phố Hội An', '503', 'Phường Minh An', '20398'),
    ('Tỉnh Quảng Nam', '49', 'Thành phố Hội An', '503', 'Phường Cẩm Phô', '20401'),
    ('Thành phố Đà Nẵng', '48', 'Quận Hải Châu', '492', 'Phường Thạch Thang', '20227'),
    ('Thành phố Đà Nẵng', '48', 'Quận Hải Châu', '492', 'Phường Hải Châu I', '20230'),
    ('Thành phố Đà Nẵng', '48', 'Quận Sơn Trà', '493', 'Phường An Hải Bắc', '20260'),
    ('Thành phố Đà Nẵng', '48', 'Quận Sơn Trà', '493', 'Phường Phước Mỹ', '20263');

INSERT INTO Quanhe (Quanhe) VALUES
    ('Vợ'),
    ('Chồng'),
    ('Con'),
    ('Cha'),
    ('Mẹ'),
    ('Anh'),
    ('Chị'),
    ('Em'),
    ('Ông'),
    ('Bà');

INSERT INTO Login (Username, Password, Admin) VALUES
    ('admin', 'admin@123', true),
    ('nhanvien', 'nhanvien@123', false);
