-- Schema and first data of database\dalnezo.dat, in the column order that Logic reads by index.
-- Dates are kept as the text that the program writes.
create table FriendGroup (GroupId integer primary key autoincrement, GroupName text);
create table NoteGroup (GroupId integer primary key autoincrement, GroupName text);
create table friend (uid integer primary key autoincrement, name text, sex text, birthday text,
  phone text, handset text, email text, qq text, web text, address text, photo text, other text,
  groupid integer);
create table note (nid integer primary key autoincrement, ntitle text,
  ndate text default (strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')), nheart text, nweather text, nbody text,
  ngroupid integer);
create table userinfo (uid integer primary key autoincrement, username text, password text);
create table notepassword (uid integer primary key autoincrement, password text);
create table mission (uid integer primary key autoincrement, title text, time text, show text default '是');

insert into FriendGroup (GroupId, GroupName) values (1, '我的好友');
insert into NoteGroup (GroupId, GroupName) values (1, '心情日记');
insert into notepassword (uid, password) values (1, 'NOTE_MASTER_PASSWORD_PLACEHOLDER');
insert into userinfo (username, password) values ('admin', 'admin');
