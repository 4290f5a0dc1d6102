-- Schema and starting rows of PFM's database, money_data2.sdf (an SQLite file).
-- The build makes money_data2.sdf beside PFM.exe from this file when none is there.
CREATE TABLE [account] ([seq] bigint PRIMARY KEY, [accounttype] nvarchar(50), [accountnumber] nvarchar(50), [sortcode] nvarchar(50), [accountname] nvarchar(50), [bankname] nvarchar(30), [address] nvarchar(255), [phone] nvarchar(50), [contactname] nvarchar(50), [url] nvarchar(255), [notes] nvarchar(255), [default] bit, [interestonoff] bit, [interestpercent] money, [forecolourcolour] int, [backcolourcolour] int);
CREATE TABLE [accounttype] ([type] nvarchar(50) PRIMARY KEY);
CREATE TABLE [transactions] ([seq] bigint PRIMARY KEY, [credit] money, [debit] money, [date] datetime, [checked] bit, [description] nvarchar(75), [account] nvarchar(30), [balance] money);
CREATE TABLE [budget] ([seq] bigint PRIMARY KEY, [description] nvarchar(50), [amount] money, [yesno] bit);
CREATE TABLE [budget_trans] ([seq] bigint PRIMARY KEY, [link_trans_seq] bigint, [budget_desc] nvarchar(50), [value] money);
CREATE TABLE [sorder] ([soindex] bigint PRIMARY KEY, [sodescription] nvarchar(50), [soamountcredit] money, [soamountdebit] money, [budgetdescription] nvarchar(50), [sofrequency] nvarchar(50), [sostartdate] datetime, [soenddate] datetime, [sonextdate] datetime, [socurrent] bit, [soaccount] nvarchar(30), [bondaccount] nvarchar(30));
CREATE TABLE [password] ([seq] bigint PRIMARY KEY, [passwordON] bit, [password] nvarchar(50));
CREATE TABLE [motd] ([tipno] bigint PRIMARY KEY, [message] ntext);
INSERT INTO [password] VALUES (1, 0, '');
INSERT INTO [accounttype] VALUES ('Current'), ('Savings'), ('Credit Card'), ('Loan'), ('Mortgage'), ('Investment'), ('Cash');
INSERT INTO [motd] VALUES
 (1, 'Create an account with the New Account button, then add its transactions with Add Transaction.'),
 (2, 'Tick Default on the account you use most, and PFM opens on it.'),
 (3, 'Split a transaction across budgets in the budget allocation grid; the un-allocated amount shows below it.'),
 (4, 'Payments are standing orders and direct debits: Maintenance, Action Due Payments adds those that are due.'),
 (5, 'Right click a credit, debit or budget value to fetch a value from the calculator.'),
 (6, 'Period End removes checked transactions and adds an opening balance, after saving a dated copy of the database.'),
 (7, 'Back up your data often from the Maintenance menu.'),
 (8, 'Set a start-up password in Preferences to keep your data private.');
