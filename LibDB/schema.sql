-- Tables of the accounting database, and the first user (admin, password admin).
create table if not exists users (
    userid int auto_increment primary key,
    username varchar(50) not null unique,
    userpassword char(64) not null
);

-- The windows find an account again by its holder name, so that name is unique.
create table if not exists accounts (
    accountid int auto_increment primary key,
    accountholdername varchar(100) not null unique,
    accountopeningbalance decimal(18,2) not null,
    accountbalance decimal(18,2) not null,
    accountnotes text,
    accountversion int not null default 1
);

-- An account id of -1 means no account: a deposit has no source, a draw no destination.
-- The balances after a receipt are filled by RecalculateReceipts.
create table if not exists receipts (
    receiptid int auto_increment primary key,
    receiptnumber varchar(50) not null,
    receiptdate date not null,
    receiptamount decimal(18,2) not null,
    sourceaccountid int not null,
    destinationaccountid int not null,
    sourcebalanceafter decimal(18,2),
    destinationbalanceafter decimal(18,2)
);

insert ignore into users (username, userpassword) values ('admin', sha2('admin', 256));
