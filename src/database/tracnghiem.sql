-- The AutoMark database (tracnghiem.mdb): tables and the saved queries the program reads.
create table donvi (madv text collate nocase primary key, tendv text collate nocase);
create table thisinh (masv text collate nocase primary key, sbd text collate nocase, holot text collate nocase,
  ten text collate nocase, ngaysinh text collate nocase, noisinh text collate nocase, lop text collate nocase,
  madv text collate nocase, phong integer);
create table mon (mamon integer primary key, tenmon text collate nocase);
create table dethi (made integer primary key, mamon integer);
create table bailam (mafile integer primary key autoincrement, filename text collate nocase, sbd text collate nocase,
  made integer, socaucuaphieu integer, trangthai text collate nocase, fileoutput text collate nocase, nhatky text collate nocase);
create table chitietbailam (mafile integer, sttcau integer, phuongan text collate nocase);
create table thongtindapan (filename text collate nocase primary key, made integer, socaucuaphieu integer,
  trangthai integer, fileoutput text collate nocase, nhatky text collate nocase);
create table chitietdapan (filename text collate nocase, sttcau integer, phuongan text collate nocase, sodiem real);
create table formAutomark (formcode text collate nocase primary key, diengiai text collate nocase,
  threshold_RGB_white integer, blackRatio real);
insert into formAutomark values ('AM10', 'Phiếu 10 ô một hàng: SBD 6 số, mã đề 3 số, mỗi câu một hàng A-D', 170, 0.75);

-- Per exam code: the key's questions and its points.
create view dapan as
  select t.made, a.sttcau, a.phuongan, a.sodiem from thongtindapan t join chitietdapan a on a.filename = t.filename;

create view ketquatonghop as
  select b.filename, b.mafile, b.sbd, t.masv, t.holot, t.ten, t.ngaysinh, t.noisinh, t.lop, t.madv, d.tendv, t.phong,
    b.made, dt.mamon, m.tenmon, k.socau,
    (select count(*) from chitietbailam c join dapan a on a.sttcau = c.sttcau
      where c.mafile = b.mafile and a.made = b.made and trim(c.phuongan) = trim(a.phuongan)) as socaudung,
    10.0 * (select ifnull(sum(a.sodiem), 0) from chitietbailam c join dapan a on a.sttcau = c.sttcau
      where c.mafile = b.mafile and a.made = b.made and trim(c.phuongan) = trim(a.phuongan)) / k.tongdiem as diem
  from bailam b
  join (select made, count(*) as socau, sum(sodiem) as tongdiem from dapan group by made) k on k.made = b.made
  left join thisinh t on t.sbd = b.sbd
  left join donvi d on d.madv = t.madv
  left join dethi dt on dt.made = b.made
  left join mon m on m.mamon = dt.mamon
  where cast(b.trangthai as integer) > 0;

create view KETQUATONGHOP_chitiet as
  select k.sbd, k.made, k.diem, k.socaudung, k.socau, k.mamon,
    (select group_concat(phuongan, ',') from (select ifnull(c.phuongan, '') as phuongan from chitietbailam c
      where c.mafile = k.mafile order by c.sttcau)) as traloi
  from ketquatonghop k;

create view xemBLkhongcandapan as
  select b.filename, c.sttcau, c.phuongan from bailam b join chitietbailam c on c.mafile = b.mafile
  order by b.filename, c.sttcau;

create view xemchitietbailam as
  select b.filename, c.sttcau, c.phuongan, a.phuongan as dapan from bailam b
  join chitietbailam c on c.mafile = b.mafile
  left join dapan a on a.made = b.made and a.sttcau = c.sttcau
  order by b.filename, c.sttcau;

create view baicanduyetlai as
  select filename, sbd, made, socautrong, sotlnhieu,
    trim(case when cosbd = 0 then 'SBD không có trong danh sách thí sinh. ' else '' end
      || case when socautrong > 0 then 'Có câu bỏ trống. ' else '' end
      || case when sotlnhieu > 0 then 'Có câu tô nhiều phương án.' else '' end) as lydo,
    trangthai, fileoutput
  from (
    select b.filename, b.sbd, b.made,
      (select count(*) from chitietbailam c where c.mafile = b.mafile and trim(ifnull(c.phuongan, '')) = '') as socautrong,
      (select count(*) from chitietbailam c where c.mafile = b.mafile and length(trim(c.phuongan)) > 1) as sotlnhieu,
      (select count(*) from thisinh t where t.sbd = b.sbd) as cosbd,
      b.trangthai, b.fileoutput
    from bailam b where cast(b.trangthai as integer) > 0)
  where socautrong > 0 or sotlnhieu > 0 or cosbd = 0;

create view bailamkhongdapan as
  select b.made, b.mafile, b.filename from bailam b
  where cast(b.trangthai as integer) > 0 and not exists (select 1 from thongtindapan t where t.made = b.made);

create view dekhongmon as
  select made from thongtindapan where made is not null
  union select made from bailam where made is not null
  except select made from dethi;

create view dapancanduyet as
  select made, sum(trim(ifnull(phuongan, '')) = '') as sotrong, sum(length(trim(phuongan)) > 1) as sonhieu
  from dapan group by made;

create view bailamcuadv as
  select distinct t.madv, d.tendv as tendonvi from bailam b join thisinh t on t.sbd = b.sbd
  left join donvi d on d.madv = t.madv;

create view thongkediem as
  select madv, tendv, mamon, tenmon, count(*) as sobai, avg(diem) as diemtb, max(diem) as diemcao, min(diem) as diemthap
  from ketquatonghop group by madv, mamon;
