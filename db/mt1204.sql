-- MT1204: schema and seed data of the store system's masters that the screen reads and writes.
SET client_min_messages = warning;
DROP TABLE IF EXISTS regmf, tenpo, tanto, msg;

CREATE TABLE tenpo (
    kaisya integer NOT NULL,
    cd     integer NOT NULL,
    nm     varchar(40) NOT NULL DEFAULT '',
    PRIMARY KEY (kaisya, cd)
);

-- register send/receive master
CREATE TABLE regmf (
    kaisya     integer NOT NULL,
    tenpo      integer NOT NULL,
    cd         integer NOT NULL,
    nm         varchar(20) NOT NULL DEFAULT '',
    open_sw    integer NOT NULL DEFAULT 0,
    pc_ip      varchar(20) NOT NULL DEFAULT '',
    tanmatu    varchar(4) NOT NULL DEFAULT '',
    jyusin_dir varchar(50) NOT NULL DEFAULT '',
    recvdate   integer NOT NULL DEFAULT 0,
    recvtime   integer NOT NULL DEFAULT 0,
    recv       integer NOT NULL DEFAULT 0,
    recv_cnt   integer NOT NULL DEFAULT 0,
    eoddate    integer NOT NULL DEFAULT 0,
    eodtime    integer NOT NULL DEFAULT 0,
    eod        integer NOT NULL DEFAULT 0,
    eod_cnt    integer NOT NULL DEFAULT 0,
    send_sw    integer NOT NULL DEFAULT 0,
    sosin_dir  varchar(50) NOT NULL DEFAULT '',
    senddate   integer NOT NULL DEFAULT 0,
    sendtime   integer NOT NULL DEFAULT 0,
    send       integer NOT NULL DEFAULT 0,
    send_cnt   integer NOT NULL DEFAULT 0,
    tnmtno     integer NOT NULL DEFAULT 0,
    pgmid      varchar(10) NOT NULL DEFAULT '',
    tanto      bigint NOT NULL DEFAULT 0,
    PRIMARY KEY (kaisya, tenpo, cd)
);

-- operators: password 0 = none
CREATE TABLE tanto (
    kaisya   integer NOT NULL,
    cd       bigint NOT NULL,
    nm       varchar(40) NOT NULL DEFAULT '',
    level    integer NOT NULL DEFAULT 1,
    password integer NOT NULL DEFAULT 0,
    PRIMARY KEY (kaisya, cd)
);

CREATE TABLE msg (
    major integer NOT NULL,
    minor integer NOT NULL,
    msg   varchar(200) NOT NULL,
    PRIMARY KEY (major, minor)
);

INSERT INTO tenpo (kaisya, cd, nm) VALUES
    (1, 1, '本店'),
    (1, 2, '駅前店'),
    (1, 3, '郊外店');

INSERT INTO regmf (kaisya, tenpo, cd, nm, open_sw, pc_ip, tanmatu, jyusin_dir, recvdate, recvtime, recv, recv_cnt,
                   send_sw, sosin_dir, tnmtno, pgmid, tanto) VALUES
    (1, 1, 1, 'レジ１', 0, 'REG0101', 'POS', '/tmp/MT1204/RECV/0101', 20261201, 930, 1, 120, 0, '/tmp/MT1204/SEND/0101', 1, 'MT1204', 1),
    (1, 1, 2, 'レジ２', 0, 'REG0102', 'POS', '/tmp/MT1204/RECV/0102', 20261201, 931, 1, 98, 0, '/tmp/MT1204/SEND/0102', 1, 'MT1204', 1),
    (1, 1, 3, 'サービス', 1, 'REG0103', 'POS', '/tmp/MT1204/RECV/0103', 0, 0, 0, 0, 1, '/tmp/MT1204/SEND/0103', 1, 'MT1204', 1),
    (1, 2, 1, '駅前レジ１', 0, 'REG0201', 'POS', '/tmp/MT1204/RECV/0201', 0, 0, 0, 0, 0, '/tmp/MT1204/SEND/0201', 1, 'MT1204', 1);

INSERT INTO tanto (kaisya, cd, nm, level, password) VALUES
    (1, 1, '山田 太郎', 1, 0),
    (1, 2, '佐藤 花子', 5, 1234);

INSERT INTO msg (major, minor, msg) VALUES
    (90, 90, '画面定義ファイルの読込みに失敗しました');
